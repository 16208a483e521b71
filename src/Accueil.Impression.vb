' Builds and prints a one-page sheet for the record shown on the form, and offers several entry
' points that all drive the shared PrintDocument pDoc. Each entry point first gives pDoc an 827 by
' 1170 paper size and attaches psd to it. It then either opens pPreview, or shows a PrintDialog
' and calls pDoc.Print. The multi-record variants move MonnaieBindingSource forward once per page,
' because pDoc_PrintPage draws whatever the bound controls show at that moment, filtered by 30
' per-field flags read through GetSetting. The class also handles the unlock prompt, rejects [, ]
' and ^ in four combo boxes, strips accents, and reads disk and BIOS serial numbers through WMI.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Microsoft.Office

Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Showmsgpi sets this to 1 before it asks its question.
    ''' </summary>
    Public STATUT2 As Short

    ''' <summary>
    ''' Its text is printed under the "Durée:" label in the right-hand column.
    ''' </summary>
    Friend WithEvents TxtBoxPage As TextBox
    ''' <summary>
    ''' Its text is printed in lower case under the "Titre Original:" label.
    ''' </summary>
    Friend WithEvents TextBoxClasseur As TextBox
    ''' <summary>
    ''' Its text is printed under the country label, in the same row as the engraver field.
    ''' </summary>
    Friend WithEvents TextBoxEtat As TextBox
    Friend WithEvents Résumé As DataGridViewTextBoxColumn
    ''' <summary>
    ''' Every preview and print method below points this dialog at pDoc and at pDoc's default page
    ''' settings.
    ''' </summary>
    Friend WithEvents psd As PageSetupDialog
    ''' <summary>
    ''' All record sheets come from this document, and each page it produces is drawn by
    ''' pDoc_PrintPage from the form's current control values.
    ''' </summary>
    Friend WithEvents pDoc As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' AperçuUnitaire and AperçuMultiple size this window to 600 by 700 before opening it modally.
    ''' </summary>
    Friend WithEvents pPreview As PrintPreviewDialog


    ''' <summary>
    ''' Builds a five-part message from fixed texts passed through PrintSc, with m6 as the box
    ''' title. It sets STATUT2 and enables the unlock menu item before asking, so both hold whatever
    ''' the answer is. Commander opens modally only on Yes.
    ''' </summary>
    Sub Showmsgpi()
        Dim x As String
        Dim m1 As String = PrintSc("Cfok _mkg`hnap à rg`fboco V\ fhcg`\\f, fap`\ [_ kécjbe mimnc mTinb_gmTkchj.")
        Dim m2 As String = PrintSc("yX jZnrfV`jZpgla [_ \d_`he j^nkbg [_ \klpXip^n sk cicq ]spf` gh`gnh\ kna nlfjc[hc, bg [_ inmmbj_k `'_rgi_l hmd\Zc^hq aX hoZhgqé.")
        Dim m4 As String = PrintSc("qéjckax sblm Z_fbg\l e] tbejchj al`gfèma k^\en^j_kg ?")
        Dim m5 As String = PrintSc("(EéZ_ipgla  i[iebb W\ phppb Vf^^ `'_`g`pZpgla ginn bé__fknap iX ci`eafXc)")
        Dim m6 As String = PrintSc("nZbZp bb _`]^jab e\]hik^a[é")
        STATUT2 = 1
        DéverrouillageToolStripMenuItem.Enabled = True
        x = MsgBox(m1 & vbCrLf & m2 & vbCrLf & vbCrLf & m4 & vbCrLf & vbCrLf & m5, vbYesNo, m6)
        ' 6 is the value MsgBox returns for Yes in a vbYesNo box.
        If x = 6 Then
            Commander.ShowDialog()
        End If

    End Sub

    Private Sub RenommerUneVidéothèqueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RenommerUneVidéothèqueToolStripMenuItem.Click

        RenommerCollection.ShowDialog()
    End Sub

    ''' <summary>
    ''' Previews only the current record. It applies the same A4 setup as the print methods and
    ''' opens pPreview, which blocks until the user closes it.
    ''' </summary>
    Sub AperçuUnitaire()

        '-------------avec retaillage
        ' Le format d'impression retenu est A4 définit par les longueurs de 297mm et 210 mm.
        'A - Création du document
        pDoc.DefaultPageSettings.PaperSize = New Printing.PaperSize()

        ' B - Attributs de définition du papier : Format A4 : 210 par 297 mm 
        ' Définir le format du papier. Format A4 employé par défaut. 
        ' Rapporté aux 297 x 210 mm du format A4, ça fait 1169 points de hauteur
        pDoc.DefaultPageSettings.PaperSize.Height = 1170
        ' PaperSize is measured in hundredths of an inch, so 210 mm / 25.4 = 8.27 in gives 827, in
        ' the same way that 297 mm gives 1169 or 1170.
        pDoc.DefaultPageSettings.PaperSize.Width = 827
        With psd
            .Document = pDoc
            .PageSettings.Landscape = False
            .PageSettings = pDoc.DefaultPageSettings
        End With
        'C - Paramètrage pour impression ou aperçu
        Dim pD As New PrintDialog()
        pD.Document = pDoc
        pPreview.Height = 700
        pPreview.Width = 600
        pPreview.ShowDialog()

    End Sub


    ''' <summary>
    ''' Prints the current record once, with the same A4 setup as the preview, after the user
    ''' confirms a PrintDialog.
    ''' </summary>
    Sub ImpressionUnitaire()

        '-------------avec retaillage
        ' Le format d'impression retenu est A4 définit par les longueurs de 297mm et 210 mm.
        'A - Création du document
        pDoc.DefaultPageSettings.PaperSize = New Printing.PaperSize()

        ' B - Attributs de définition du papier : Format A4 : 210 par 297 mm 
        ' Définir le format du papier. Format A4 employé par défaut. 
        ' Rapporté aux 297 x 210 mm du format A4, ça fait 1169 points de hauteur
        pDoc.DefaultPageSettings.PaperSize.Height = 1170
        pDoc.DefaultPageSettings.PaperSize.Width = 827
        With psd
            .Document = pDoc
            .PageSettings.Landscape = False
            .PageSettings = pDoc.DefaultPageSettings
        End With
        'C - Paramètrage pour impression ou aperçu
        Dim pD As New PrintDialog()
        pD.Document = pDoc

        ' Any result other than OK, including Cancel or closing the dialog, leaves without
        ' printing anything.
        If Not pD.ShowDialog() = DialogResult.OK Then
            Exit Sub
        Else
            pDoc.Print()
        End If


    End Sub



    ''' <summary>
    ''' Prints one sheet per row of MonnaieDataGridView. It goes back to the first record, then
    ''' calls pDoc.Print and MoveNext once for each of the N rows. Each Print call is its own
    ''' one-page job, because pDoc_PrintPage never sets HasMorePages. The printer is chosen once in
    ''' the dialog and then used for every sheet.
    ''' </summary>
    Sub ImpressionMultiple()
        Dim N As Integer, i As Integer, reponse As String

        ' N is captured here, so the loop count is fixed even if the list changes afterwards. A
        ' search applied beforehand shrinks the grid and therefore the run, which is what the
        ' confirmation text tells the user.
        N = MonnaieDataGridView.RowCount
        If N <= 0 Then
            MsgBox("Aucune fiche à imprimer")
            Exit Sub
        End If

        reponse = MsgBox("Confimez vous l'impression de " & Str(N) & " fiches ?" & vbCrLf & vbCrLf &
                   "Remarque :" & vbCrLf &
                   "vous avez la possibilité de restreindre le nombre de fiches à imprimer à une sélection. " & vbCrLf &
                   "Pour cela cliquez sur 'NON', et appliquez une recherche (menu Rechercher) avant de lancer cette impression",
                    vbYesNo, "Confirmation d'impression")
        ' reponse is a String, so this comparison relies on VB converting the MsgBox result code
        ' before comparing it with vbNo.
        If reponse = vbNo Then
            Exit Sub
        End If

        '-------------avec retaillage
        ' Le format d'impression retenu est A4 définit par les longueurs de 297mm et 210 mm.
        'A - Création du document
        pDoc.DefaultPageSettings.PaperSize = New Printing.PaperSize()

        ' B - Attributs de définition du papier : Format A4 : 210 par 297 mm 
        ' Définir le format du papier. Format A4 employé par défaut. 
        ' Rapporté aux 297 x 210 mm du format A4, ça fait 1169 points de hauteur
        pDoc.DefaultPageSettings.PaperSize.Height = 1170
        pDoc.DefaultPageSettings.PaperSize.Width = 827
        With psd
            .Document = pDoc
            .PageSettings.Landscape = False
            .PageSettings = pDoc.DefaultPageSettings
        End With

        'C - Paramètrage pour impression ou aperçu
        Dim pD As New PrintDialog()
        pD.Document = pDoc

        If Not pD.ShowDialog() = DialogResult.OK Then
            Exit Sub
        Else

            ' Starting from the first record means the run always covers the whole list from the
            ' top, whatever row was selected before.
            MonnaieBindingSource.MoveFirst()

            ' Example: with N = 3, sheets for records 1, 2 and 3 are printed. The last MoveNext
            ' finds no further record, so the position stays on record 3.
            For i = 1 To N
                pDoc.Print()
                MonnaieBindingSource.MoveNext()
            Next

        End If


    End Sub

    ''' <summary>
    ''' Uses the separate MyPrintDocument path and prints only when SetupThePrinting returns True
    ''' for the requested orientation.
    ''' </summary>
    Sub ImpressionTableau(OrientationPaysage As Boolean)

        If SetupThePrinting(OrientationPaysage) = True Then
            MyPrintDocument.Print()
        End If
    End Sub

    ''' <summary>
    ''' Opens one modal preview per grid row, starting at the first record. MoveNext runs only after
    ''' each window is closed, so every preview shows the record that is current at that moment.
    ''' Unlike ImpressionMultiple, it asks for no confirmation before starting.
    ''' </summary>
    Sub AperçuMultiple()
        Dim N As Integer
        Dim i As Integer
        Dim reponse As String

        N = MonnaieDataGridView.RowCount
        If N <= 0 Then
            MsgBox("Aucune fiche à imprimer")
            Exit Sub
        End If

        '-------------avec retaillage
        ' Le format d'impression retenu est A4 définit par les longueurs de 297mm et 210 mm.
        'A - Création du document
        pDoc.DefaultPageSettings.PaperSize = New Printing.PaperSize()

        ' B - Attributs de définition du papier : Format A4 : 210 par 297 mm 
        ' Définir le format du papier. Format A4 employé par défaut. 
        ' Rapporté aux 297 x 210 mm du format A4, ça fait 1169 points de hauteur
        pDoc.DefaultPageSettings.PaperSize.Height = 1170
        pDoc.DefaultPageSettings.PaperSize.Width = 827
        With psd
            .Document = pDoc
            .PageSettings.Landscape = False
            .PageSettings = pDoc.DefaultPageSettings
        End With

        'C - Paramètrage pour impression ou aperçu
        Dim pD As New PrintDialog()
        pD.Document = pDoc

        MonnaieBindingSource.MoveFirst()

        For i = 1 To N
            pPreview.Height = 700
            pPreview.Width = 600
            pPreview.ShowDialog()
            MonnaieBindingSource.MoveNext()


            ' The user is asked only once, after the fifth preview, and only when there are more
            ' than 7 records. Answering No stops the remaining previews.
            If i = 5 And N > 7 Then
                reponse = MsgBox("Souhaitez-vous continuer et visualiser tous les aperçus ? ", vbYesNo, "Aperçus")
                ' Example: with N = 10, answering No after the fifth window skips records 6 to 10.
                ' The binding is left on record 6, because MoveNext has already run for that pass.
                If reponse = vbNo Then Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the larger of the two values, and returns a when they are equal. Callers pass
    ''' integers and assign the Single result back to an Integer.
    ''' </summary>
    Private Function max(a As Single, b As Single) As Single
        If b > a Then
            Return b
        End If
        Return a
    End Function

    ''' <summary>
    ''' Draws one record sheet from the form's controls. In order, it reads the 30 field flags,
    ''' draws the front image capped at a quarter of the page height, and draws a framed title. It
    ''' then draws label/value rows, where each row sits at decalageV + hauteurLigne * NbLignes.
    ''' NbLignes goes up once for each row that has at least one field switched on. Any exception is
    ''' reported and the page keeps whatever was drawn before it.
    ''' </summary>
    Private Sub pDoc_PrintPage(sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles pDoc.PrintPage
        Dim i As Integer
        ' Holds 31 slots, but the loop below fills only indexes 1 to 30 and only those are read.
        Dim aImprimer(30) As Boolean
        Dim largeur As Integer, hauteur As Integer, decalageH As Integer, decalageV As Integer


        Try
            ' Déclaration des objets 

            Dim polBig As New Font("Arial", 12, FontStyle.Bold)
            Dim pol As New Font("Arial", 12, FontStyle.Regular)

            'jauge pour le caclcul de la position verticale
            Dim NbLignes As Integer = 0


            For i = 1 To 30
                ' Str puts a leading space before positive numbers, so the key for i = 8 is "HFR
                ' 8". A missing key defaults to "True", so a field is printed unless its flag was
                ' saved as false. A stored text that CBool cannot convert ends in the Catch.
                aImprimer(i) = CBool(GetSetting("Ulong", "ListItem", "HFR" & Str(i), "True"))
            Next


            ' These are the 827 by 1170 values set by the callers. largeur is then reused as the
            ' drawn image width.
            largeur = pDoc.DefaultPageSettings.PaperSize.Width
            hauteur = pDoc.DefaultPageSettings.PaperSize.Height

            'Impression de l'Avers
            Dim TailleImage As Integer
            If AversPictureBox.Image IsNot Nothing Then
                Dim cof As Single
                ' The image may take at most a quarter of the page height. Example: with hauteur
                ' 1170 the limit is 292.5, so a 585 by 400 image gets cof 0.5. That gives a height
                ' of 292.5, which rounds to 292, and a width of 200. The image is centred at (827
                ' - 200) / 2 = 313.5, which rounds to 314.
                If (AversPictureBox.Image.Height > hauteur * 0.25) Then
                    cof = hauteur * 0.25 / AversPictureBox.Image.Height
                Else
                    cof = 1
                End If

                TailleImage = AversPictureBox.Image.Height * cof
                largeur = AversPictureBox.Image.Width * cof
                decalageH = (e.PageBounds.Width - largeur) / 2
                e.Graphics.DrawImage(AversPictureBox.Image, decalageH, 100 + 15, largeur, TailleImage)
            Else
                largeur = 0
                TailleImage = 0
                ' With no image, TailleImage is 0, so the field rows start right under the title
                ' area.
                decalageH = e.PageBounds.Width \ 2
            End If

            ' Every field row is offset by this value, so a taller image pushes all of them down.
            ' Example: a 292-high image gives 372, and the first row's label is drawn at 372 + 50
            ' = 422. That is below the image bottom at 115 + 292 = 407.
            decalageV = 80 + TailleImage

            '********************************** Titre - numéro de fiche et ici.. page
            ' Particularité
            Dim Particularite As String = Me.TextBoxParticularite.Text
            ' nbEspaces is the number of spaces before Particularite, so a longer text starts further left. Example:
            ' 10 characters gives Int(36) = 36 spaces, 40 gives 3. It never goes below 3, so 50
            ' characters also gives 3.
            Dim nbEspaces As Integer = max(3, Int(-1.1 * Particularite.Length + 47))
            Dim titreFiche As String = "Fiche " & Me.IDTextBox.Text & Space(nbEspaces) & Particularite

            Dim policeTitre = New System.Drawing.Font("Arial", 14, FontStyle.Bold)
            Dim pinceauTitre = New System.Drawing.SolidBrush(Color.MidnightBlue)
            Dim xLeft As Single = 60
            Dim yTop As Single = 65
            Dim xWidth As Single = 680
            Dim yHeight As Single = 25
            Dim rectangleTitre = New RectangleF(xLeft, yTop, xWidth, yHeight)
            Dim mypen As Pen = New Pen(Drawing.Color.Green)
            ' The green frame and the title text use the same rectangle, 680 wide and 25 high at
            ' (60, 65). A title that does not fit wraps inside that rectangle and is cut at its
            ' edges.
            e.Graphics.DrawRectangle(mypen, xLeft, yTop, xWidth, yHeight)
            Dim formatTitre = New StringFormat()
            formatTitre.Alignment = StringAlignment.Near
            e.Graphics.DrawString(titreFiche, policeTitre, pinceauTitre, rectangleTitre, formatTitre)



            ' Each row is 50 units tall. The label goes at decalageV + 50 * NbLignes and the value
            ' 20 units below it. Example: with no image, the second row has its label at 80 + 100
            ' = 180 and its value at 200.
            Dim hauteurLigne As Integer = 50
            '*************************** Tirages *************************************
            If aImprimer(8) Then
                NbLignes = NbLignes + 1

                Dim acteurs As String
                acteurs = Me.txtboxNbTirages.Text
                ' Keeps at most 83 characters, then cuts at the last comma found between position
                ' 55 and the end, so the list ends on a complete entry. Example: 83 characters
                ' with a comma at position 70 gives Remove(69, 14), which keeps the first 69
                ' characters. The loop does not run for texts shorter than 55 characters, and the
                ' text is kept whole when that range holds no comma.
                acteurs = Mid(acteurs, 1, 83)
                ' Any exception during the cut is swallowed, and acteurs keeps its value from just
                ' before the failing step.
                Try
                    Dim Lg As Integer = acteurs.Length
                    For j As Integer = Lg To 55 Step -1
                        Dim ch As String = Mid(acteurs, j, 1)

                        If ch = "," Then
                            If (j - 1 > 0 And acteurs.Length - j + 1 > 0) Then
                                acteurs = acteurs.Remove(j - 1, acteurs.Length - j + 1)
                            End If
                            Exit For
                        End If
                    Next
                Catch ex As Exception
                End Try
                e.Graphics.DrawString("Avec:", polBig, Brushes.Blue, 95, decalageV + hauteurLigne * NbLignes)
                e.Graphics.DrawString(acteurs, pol, Brushes.Maroon, 115, decalageV + 20 + hauteurLigne * NbLignes)
            End If

            '*************************** Titre original    ***********************************
            ' défini dans la configuration par le choix de "Titre Libre" pour "sous tire".
            If aImprimer(10) Then
                NbLignes = NbLignes + 1
                e.Graphics.DrawString("Titre Original:", polBig, Brushes.Blue, 95, decalageV + hauteurLigne * NbLignes)
                e.Graphics.DrawString(LCase(TextBoxClasseur.Text), pol, Brushes.Maroon, 115, decalageV + 20 + hauteurLigne * NbLignes)
            End If

            '**********************Réalisateur et Durée***********************************************************
            ' Réalisateur et durée sont sur la même ligne
            If aImprimer(3) Or aImprimer(11) Then
                NbLignes = NbLignes + 1
            End If

            'Realisateur
            If aImprimer(3) Then
                e.Graphics.DrawString("Réalisateur:", polBig, Brushes.Blue, 95, decalageV + hauteurLigne * NbLignes)
                e.Graphics.DrawString(TxtboxDiametre.Text, pol, Brushes.Maroon, 115, decalageV + 20 + hauteurLigne * NbLignes)
            End If

            If aImprimer(11) Then
                e.Graphics.DrawString("Durée:", polBig, Brushes.Blue, 450, decalageV + hauteurLigne * NbLignes)
                e.Graphics.DrawString(TxtBoxPage.Text, pol, Brushes.Maroon, 470, decalageV + 20 + hauteurLigne * NbLignes)
            End If


            ' Genre et Année  ***********************
            If aImprimer(4) Or aImprimer(5) Then
                ' Same shared-row rule as above, applied to the genre and year fields.
                NbLignes = NbLignes + 1
            End If

            'genre
            If aImprimer(4) Then
                e.Graphics.DrawString("Genre:", polBig, Brushes.Blue, 95, decalageV + hauteurLigne * NbLignes)
                e.Graphics.DrawString(MatièreComboBox.Text, pol, Brushes.Maroon, 115, decalageV + 20 + hauteurLigne * NbLignes)
            End If

            'année
            If aImprimer(5) Then
                e.Graphics.DrawString("Année", polBig, Brushes.Blue, 450, decalageV + hauteurLigne * NbLignes)
                e.Graphics.DrawString(txtBoxPosition.Text, pol, Brushes.Maroon, 470, decalageV + 20 + hauteurLigne * NbLignes)
            End If


            '*************************** Graveur et pays ***********************************
            If aImprimer(14) Or aImprimer(7) Then
                ' Same shared-row rule as above, applied to the engraver and country fields.
                NbLignes = NbLignes + 1
            End If
            ' Graveur
            If aImprimer(14) Then
                Dim libelle As String
                ' A configured label gets a colon appended. When LIBELLE_PARTICULARITE is empty,
                ' the fixed default text is used instead.
                If LIBELLE_PARTICULARITE <> "" Then libelle = LIBELLE_PARTICULARITE & ":" Else libelle = "Particularité:"

                e.Graphics.DrawString(libelle, polBig, Brushes.Blue, 95, decalageV + hauteurLigne * NbLignes)
                e.Graphics.DrawString(TextBoxGraveur.Text, pol, Brushes.Maroon, 115, decalageV + 20 + hauteurLigne * NbLignes)
            End If

            'état
            If aImprimer(7) Then
                Dim libelle As String
                If LIBELLE_PAYS <> "" Then libelle = LIBELLE_PAYS & ":" Else libelle = "pays:"

                e.Graphics.DrawString(libelle, polBig, Brushes.Blue, 450, decalageV + hauteurLigne * NbLignes)
                e.Graphics.DrawString(TextBoxEtat.Text, pol, Brushes.Maroon, 470, decalageV + 20 + hauteurLigne * NbLignes)
            End If

            ' Stays empty when the summary is switched off. The measurement after the summary
            ' block still reserves at least two rows in that case.
            Dim noteRésumé As String = ""

            '===============================RESUME==========================
            If aImprimer(27) Then
                NbLignes = NbLignes + 1
                e.Graphics.DrawString("Résumé:", polBig, Brushes.Blue, 95, decalageV + hauteurLigne * NbLignes)
                noteRésumé = NotesTextBox.Text
                ' Texts over 1880 characters are trimmed and cut to 1876 characters, then " ..."
                ' is added. That is 4 more characters, so the result is never longer than 1880.
                If Len(noteRésumé) > 1880 Then
                    noteRésumé = Mid(Trim(noteRésumé), 1, 1876) & " ..."
                End If
                Dim Text1 As String = noteRésumé
                Dim Font1 As New System.Drawing.Font("Arial", 12)
                Dim Brush1 As New System.Drawing.SolidBrush(System.Drawing.Color.Maroon)
                Dim xLeft1 As Single = 100
                ' The value area starts 20 units below the label. The text wraps inside a 600 by
                ' 600 box, and the box's frame is drawn with a white pen.
                Dim yTop1 As Single = decalageV + 20 + hauteurLigne * NbLignes
                Dim xWidth1 As Single = 600
                Dim yHeight1 As Single = 600
                Dim Rectangle1 As System.Drawing.RectangleF = New System.Drawing.RectangleF(xLeft1, yTop1, xWidth1, yHeight1)
                Dim mypen1 As New System.Drawing.Pen(System.Drawing.Color.White)
                e.Graphics.DrawRectangle(mypen1, xLeft1, yTop1, xWidth1, yHeight1)
                Dim StringFormat1 As New System.Drawing.StringFormat()
                StringFormat1.Alignment = StringAlignment.Near
                e.Graphics.DrawString(Text1, Font1, Brush1, Rectangle1, StringFormat1)
                Font1.Dispose() : Brush1.Dispose() : mypen1.Dispose()
            End If


            '***************************
            Dim policeResume As New Drawing.Font("Arial", 12)
            Dim formatResume As New StringFormat()
            formatResume.Alignment = StringAlignment.Near
            ' Measures with the same font and the same 600 width as the drawn summary to estimate
            ' how many rows it covers. The height is divided by 42 in whole numbers, raised to at
            ' least 1, then increased by 1. Example: a height of 150 gives 150 \ 42 = 3, so 4 rows
            ' are added and the notes label moves down 200 units. An empty summary always adds 2
            ' rows.
            Dim tailleResume = e.Graphics.MeasureString(noteRésumé, policeResume, 600, formatResume)
            Dim nbLignesResume As Integer
            nbLignesResume = tailleResume.Height \ 42
            nbLignesResume = max(1, nbLignesResume) + 1
            NbLignes = NbLignes + nbLignesResume


            '=============================Notes============================================
            If aImprimer(26) Then

                Dim libelle As String
                ' A configured LIBELLE_NOTESPERSO gets a colon appended; otherwise the fixed
                ' "Notes personnelles:" label is used.
                If LIBELLE_NOTESPERSO <> "" Then libelle = LIBELLE_NOTESPERSO & ":" Else libelle = "Notes personnelles:"
                e.Graphics.DrawString(libelle, polBig, Brushes.Blue, 95, decalageV + hauteurLigne * NbLignes)

                ' The notes text is not shortened. It is laid out in the same 600 by 600 box as
                ' the summary, and anything that does not fit is cut at the box edge.
                Dim Text1 As String = Me.TextBoxCommentaires.Text

                Dim Font1 As New System.Drawing.Font("Arial", 12)
                Dim Brush1 As New System.Drawing.SolidBrush(System.Drawing.Color.Maroon)
                Dim xLeft1 As Single = 100
                Dim yTop1 As Single = decalageV + 20 + hauteurLigne * NbLignes
                Dim xWidth1 As Single = 600
                Dim yHeight1 As Single = 600
                Dim Rectangle1 As System.Drawing.RectangleF = New System.Drawing.RectangleF(xLeft1, yTop1, xWidth1, yHeight1)
                Dim mypen1 As New System.Drawing.Pen(System.Drawing.Color.White)
                e.Graphics.DrawRectangle(mypen1, xLeft1, yTop1, xWidth1, yHeight1)
                Dim StringFormat1 As New System.Drawing.StringFormat()
                StringFormat1.Alignment = StringAlignment.Near
                e.Graphics.DrawString(Text1, Font1, Brush1, Rectangle1, StringFormat1)
                Font1.Dispose() : Brush1.Dispose() : mypen1.Dispose()

            End If
            ' Releases the fonts, brush and pen created at the top of the handler. Brushes.Blue
            ' and Brushes.Maroon are stock framework brushes, so they are left alone.
            polBig.Dispose() : pol.Dispose() : policeTitre.Dispose() : pinceauTitre.Dispose() : mypen.Dispose() : policeResume.Dispose()

        Catch ex As Exception
            ' The error is shown but not rethrown. The page is still emitted with what was drawn
            ' up to that point.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Erreur")
        End Try
    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        Impression.ShowDialog()
    End Sub

    ''' <summary>
    ''' Runs on every repaint, so the visibility of PictureBox1 follows image changes as soon as the
    ''' control repaints.
    ''' </summary>
    Private Sub AversPictureBox_Paint(sender As Object, e As PaintEventArgs) Handles AversPictureBox.Paint
        definir_size_mode_image()
        ' "Agrandir" (ImageJaquette) is offered while a poster is shown.
        PictureBox1.Visible = AversPictureBox.Image IsNot Nothing
    End Sub

    Private Sub Button7_Click_2(sender As Object, e As EventArgs)
        AversPictureBox.DataBindings.Add(New Binding("Image", MonnaieBindingSource, "Avers", True))
    End Sub


    ''' <summary>
    ''' Replaces a fixed list of French accented vowels with their base letters in both cases.
    ''' Example: "Élève à Noël" becomes "Eleve a Noel". Letters outside the list, such as ç, ü or œ,
    ''' are left unchanged. Every output is a plain letter, so the order of the Replace calls does
    ''' not matter. chaine must not be Nothing, since Replace is called on it directly.
    ''' </summary>
    Function SupprimerAccents(ByVal chaine As String) As String
        '*************Minuscules****************
        chaine = chaine.Replace("é", "e")
        chaine = chaine.Replace("è", "e")
        chaine = chaine.Replace("ê", "e")
        chaine = chaine.Replace("ë", "e")
        chaine = chaine.Replace("à", "a")
        chaine = chaine.Replace("â", "a")
        chaine = chaine.Replace("î", "i")
        chaine = chaine.Replace("ï", "i")
        chaine = chaine.Replace("ô", "o")
        chaine = chaine.Replace("ù", "u")
        chaine = chaine.Replace("û", "u")

        '*************Majuscules****************
        chaine = chaine.Replace(UCase("é"), UCase("e"))
        chaine = chaine.Replace(UCase("è"), UCase("e"))
        chaine = chaine.Replace(UCase("ê"), UCase("e"))
        chaine = chaine.Replace(UCase("ë"), UCase("e"))
        chaine = chaine.Replace(UCase("à"), UCase("a"))
        chaine = chaine.Replace(UCase("â"), UCase("a"))
        chaine = chaine.Replace(UCase("î"), UCase("i"))
        chaine = chaine.Replace(UCase("ï"), UCase("i"))
        chaine = chaine.Replace(UCase("ô"), UCase("o"))
        chaine = chaine.Replace(UCase("ù"), UCase("u"))
        chaine = chaine.Replace(UCase("û"), UCase("u"))

        Return chaine
    End Function


    ''' <summary>
    ''' Rejects [, ] and ^ as soon as one of them is typed or pasted. The user is warned and the
    ''' whole text is cleared, not just the offending character. Clearing raises TextChanged again
    ''' with an empty text, which passes the test, so the handler does not loop.
    ''' </summary>
    Private Sub MatièreComboBox_TextChanged(sender As Object, e As EventArgs) Handles MatièreComboBox.TextChanged
        If (MatièreComboBox.Text.Contains("[")) Or (MatièreComboBox.Text.Contains("]")) Or (MatièreComboBox.Text.Contains("^")) Then
            MsgBox("Le champ ne doit pas contenir les caractères [  ] ^")
            MatièreComboBox.Text = ""
        End If


    End Sub


    ''' <summary>
    ''' Same rule as MatièreComboBox_TextChanged, applied to the country box.
    ''' </summary>
    Private Sub PaysComboBox_TextChanged(sender As Object, e As EventArgs) Handles PaysComboBox.TextChanged
        If (PaysComboBox.Text.Contains("[")) Or (PaysComboBox.Text.Contains("]")) Or (PaysComboBox.Text.Contains("^")) Then
            MsgBox("Le champ ne doit pas contenir les caractères [  ] ^")
            PaysComboBox.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same rule, applied to the colour box.
    ''' </summary>
    Private Sub CouleurComboBox_TextChanged(sender As Object, e As EventArgs) Handles CouleurComboBox.TextChanged
        If (CouleurComboBox.Text.Contains("[")) Or (CouleurComboBox.Text.Contains("]")) Or (CouleurComboBox.Text.Contains("^")) Then
            MsgBox("Le champ ne doit pas contenir les caractères [  ] ^")
            CouleurComboBox.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Same rule, applied to the category box.
    ''' </summary>
    Private Sub ComboBoxCategorie_TextChanged(sender As Object, e As EventArgs) Handles ComboBoxCategorie.TextChanged
        If (ComboBoxCategorie.Text.Contains("[")) Or (ComboBoxCategorie.Text.Contains("]")) Or (ComboBoxCategorie.Text.Contains("^")) Then
            MsgBox("Le champ ne doit pas contenir les caractères [  ] ^")
            ComboBoxCategorie.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Follows WMI associations from the drive letter of the current directory to its partition,
    ''' then to its physical disk, then to the physical media. It returns that media's SerialNumber
    ''' with spaces trimmed. It returns "vide" when no letter is found, no WMI object is returned,
    ''' or the first lookup yields no partition. It returns "err" on any exception.
    ''' </summary>
    Private Function GetDriveSerialNumber() As String
        Dim Dn As String
        Dim objLogicalToPhysical

        GetDriveSerialNumber = "vide"
        Try
            ' GetDirectoryRoot gives a root such as "C:\", and only its first character, the drive
            ' letter, is kept.
            Dn = System.IO.Directory.GetDirectoryRoot(System.IO.Directory.GetCurrentDirectory()) 'C:\
            If Dn.Length > 0 Then
                Dn = Mid(Dn, 1, 1)
            Else 'if the new method is buggy (sometimes can happen)
                ' The fallback takes the first character of the application's own directory path.
                Dn = Mid(My.Application.Info.DirectoryPath, 1, 1)
            End If
            If Dn.Length = 0 Then Return GetDriveSerialNumber

            Dim wmiObj = GetObject("winmgmts:root\cimv2")
            Dim LeDisque = Dn
            GetDriveSerialNumber = "vide"
            If wmiObj Is Nothing Then Return GetDriveSerialNumber

            Dim objColDisks

            ' Example with drive C: the query looks up Win32_LogicalDisk='C:'. The Antecedent of
            ' the first association is then the partition object.
            objColDisks = wmiObj.ExecQuery("REFERENCES OF {Win32_LogicalDisk='" + LeDisque + ":'} WHERE ResultClass = Win32_LogicalDiskToPartition")

            ' Only the first association is followed, and the loop variable is replaced by the
            ' object that its Antecedent path names.
            For Each objLogicalToPhysical In objColDisks
                objLogicalToPhysical = GetObject("winmgmts:" & objLogicalToPhysical.Antecedent)
                Exit For ' ne récupérer que le premier élément
            Next

            If objLogicalToPhysical Is Nothing Then Return GetDriveSerialNumber
            'Win32_LogicalDisk='C:'  Win32_DiskPartition='Disk #0, Partition #0'
            LeDisque = objLogicalToPhysical.DeviceId

            Dim ObjQuery As Object

            ' The partition's DeviceId, such as "Disk #0, Partition #0", becomes the key for the
            ' partition-to-drive lookup.
            ObjQuery = wmiObj.ExecQuery("REFERENCES OF {Win32_DiskPartition='" + LeDisque + "'} WHERE ResultClass=Win32_DiskDriveToDiskPartition")

            For Each objLogicalToPhysical In ObjQuery
                objLogicalToPhysical = GetObject("winmgmts:" & objLogicalToPhysical.Antecedent)
                Exit For ' ne récupérer que le premier élément
            Next

            LeDisque = objLogicalToPhysical.DeviceId

            ' The disk drive's DeviceId is used as the Win32_PhysicalMedia key, and the Antecedent
            ' of the association is the media object that carries SerialNumber.
            ObjQuery = wmiObj.ExecQuery("REFERENCES OF {Win32_PhysicalMedia='" + LeDisque + "'} WHERE ResultClass=Win32_DiskDrivePhysicalMedia")

            For Each objLogicalToPhysical In ObjQuery
                objLogicalToPhysical = GetObject("winmgmts:" & objLogicalToPhysical.Antecedent)
                Exit For ' ne récupérer que le premier élément
            Next

            GetDriveSerialNumber = Trim(objLogicalToPhysical.SerialNumber)
        Catch ex As Exception
            GetDriveSerialNumber = "err"
        End Try

    End Function

    ''' <summary>
    ''' Reads SerialNumber from the Win32_BIOS class on the local machine, where "." in the moniker
    ''' means this computer. With several instances the last one wins, none leaves "", and any
    ''' exception gives "errb".
    ''' </summary>
    Private Function GetBaseBoardSerialNumber() As String
        Dim strComputer = "." 'local

        Dim objWMIService, objPD, objItem, strSerialNumber

        strSerialNumber = ""
        Try
            objWMIService = GetObject("winmgmts:\\" & strComputer & "\root\cimv2") 'ActiveX
            objPD = objWMIService.ExecQuery("Select * from Win32_BIOS")
            For Each objItem In objPD
                strSerialNumber = objItem.SerialNumber.ToString()
            Next
            GetBaseBoardSerialNumber = strSerialNumber
        Catch ex As Exception
            strSerialNumber = "errb"
            GetBaseBoardSerialNumber = strSerialNumber
        End Try
    End Function

End Class
