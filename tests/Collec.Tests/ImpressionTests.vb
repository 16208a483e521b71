Imports System.Windows.Forms
Imports Collec

' Printing through Accueil on the PDF printer (stubs/Imprimante/installer.sh): each job becomes a PDF.
Public Class ImpressionTests

    ''' <summary>
    ''' The print queue writes each job's PDF into a folder named after the user running the tests.
    ''' </summary>
    Private Shared ReadOnly DossierPdf As String = "/var/spool/cups-pdf/" & Environment.UserName
    ' The printer dialog, answered OK as a user would.
    Private Shared ReadOnly Valider As Action(Of Form) = Sub(frm) frm.BeginInvoke(Sub() frm.AcceptButton.PerformClick())

    ''' <summary>
    ''' Reads all of standard output before waiting for the exit, so a long output cannot fill the
    ''' pipe and stall the child process. Standard error is not captured.
    ''' </summary>
    Private Shared Function Sortie(programme As String, arguments As String) As String
        Dim p = Process.Start(New ProcessStartInfo(programme, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim texte = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return texte
    End Function

    ' The PDFs that the jobs sent during the action make, once the queue is empty.
    Private Shared Function Imprimer(action As Action) As List(Of String)
        ' Files that exist before the action are excluded later, so only PDFs from this action are
        ' returned. A missing folder counts as no file.
        Dim avant = If(Directory.Exists(DossierPdf), Directory.GetFiles(DossierPdf), {})
        action()
        ' Polls lpstat -o every 200 ms until it lists no pending job. After 60 seconds it stops
        ' waiting and returns whatever files exist by then.
        Dim fin = DateTime.Now.AddSeconds(60)
        Do While Sortie("lpstat", "-o").Trim() <> "" AndAlso DateTime.Now < fin
            Threading.Thread.Sleep(200)
        Loop
        Return Directory.GetFiles(DossierPdf).Except(avant).ToList()
    End Function

    ' The text of each page (ligatures undone).
    Private Shared Function Pages(pdf As String) As String()
        ' pdftotext -layout writes to standard output ("-") and separates pages with form feeds.
        ' FormKC turns ligature characters into separate letters. Blank pieces, such as the one
        ' after the last form feed, are dropped.
        Return Sortie("pdftotext", "-layout """ & pdf & """ -").Normalize(Text.NormalizationForm.FormKC).Split(ControlChars.FormFeed).Where(Function(p) p.Trim() <> "").ToArray()
    End Function

    ''' <summary>
    ''' Answers the Options_Impression dialog with landscape, the given title and OK. BeginInvoke
    ''' runs these steps once the dialog's own message loop is running.
    ''' </summary>
    Private Shared Function Options(Optional titre As String = "") As Action(Of Form)
        Return Sub(frm) frm.BeginInvoke(Sub()
                                            Dim o = CType(frm, Options_Impression)
                                            o.RadioButtonPaysage.Checked = True
                                            o.TextBoxTitre.Text = titre
                                            o.ButtonOK.PerformClick()
                                        End Sub)
    End Function

    <Fact>
    Public Sub LeTableauSImprimeAvecSonTitreEtSesFiches()
        Appli.Lancer(Sub(f)
                         For Each titre In {"Alien", "Brazil", "Heat"}
                             AccueilTests.Saisir(f, titre)
                         Next
                         ' The answers are queued in the order the dialogs appear: print options
                         ' first, then the printer dialog.
                         Appli.Reponses.Enqueue(Options("Ma liste"))
                         Appli.Reponses.Enqueue(Valider)
                         ' Assert.Single checks that the click sends exactly one job, giving one
                         ' PDF.
                         Dim pdf = Assert.Single(Imprimer(Sub() f.ImprimerToolStripMenuItem.PerformClick()))
                         Dim texte = Assert.Single(Pages(pdf))
                         For Each mot In {"Ma liste", "Alien", "Brazil", "Heat"}
                             Assert.Contains(mot, texte)
                         Next
                         ' pdfinfo gives the width before the height, so this checks that the
                         ' landscape choice reached the printed sheet.
                         Assert.Contains("841 x 595", Sortie("pdfinfo", """" & pdf & """"))
                         ' The title typed in the dialog is also stored in the TIT setting.
                         Assert.Equal("Ma liste", GetSetting("Ulong", "ListItem", "TIT", ""))
                     End Sub)
    End Sub

    <Fact>
    Public Sub UneLongueListeContinueSurDAutresPagesSousLesMemesEntetes()
        Appli.Lancer(Sub(f)
                         For i = 1 To 5
                             f.SaisieManuelleToolStripMenuItem.PerformClick()
                             f.TextBoxParticularite.Text = "Film" & i
                             ' Three sentences of notes per record make five records too tall for
                             ' one page.
                             f.NotesTextBox.Text = String.Concat(Enumerable.Repeat("Une histoire longue. ", 3))
                             f.MonnaieBindingNavigatorSaveItem.PerformClick()
                         Next
                         Appli.Reponses.Enqueue(Options("Ma liste"))
                         Appli.Reponses.Enqueue(Valider)
                         Dim p = Pages(Assert.Single(Imprimer(Sub() f.ImprimerToolStripMenuItem.PerformClick())))
                         Assert.True(p.Length > 1)
                         For i = 0 To p.Length - 1
                             Assert.Contains("Ma liste", p(i))
                             Assert.Contains("Titre", p(i))
                             ' "&" binds after "+", so the page at index 0 must show "Page 1",
                             ' index 1 "Page 2", and so on.
                             Assert.Contains("Page " & i + 1, p(i))
                         Next
                         For i = 1 To 5
                             ' Each record appears on exactly one page: none is repeated on a
                             ' following page.
                             Assert.Single(p, Function(page) page.Contains("Film" & i))
                         Next
                     End Sub)
    End Sub

    <Fact>
    Public Sub UneFicheSImprimeAvecSesChamps()
        Appli.Lancer(Sub(f)
                         f.SaisieManuelleToolStripMenuItem.PerformClick()
                         f.TextBoxParticularite.Text = "Alien"
                         f.MatièreComboBox.Text = "Science-fiction"
                         f.TxtboxDiametre.Text = "Ridley Scott"
                         f.MonnaieBindingNavigatorSaveItem.PerformClick()
                         Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(Sub() CType(frm, Impression).ButtonImprimer.PerformClick()))
                         Appli.Reponses.Enqueue(Valider)
                         ' ToolStripButton12 prints the current record through the Impression
                         ' dialog answered above. That record alone fills one page.
                         Dim texte = Assert.Single(Pages(Assert.Single(Imprimer(Sub() f.ToolStripButton12.PerformClick()))))
                         For Each mot In {"Fiche 1", "Alien", "Genre:", "Science-fiction", "Réalisateur:", "Ridley Scott"}
                             Assert.Contains(mot, texte)
                         Next
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnApercuPuisSonImpressionOntToutesLesFiches()
        ' The old title passed to Lancer must not come back when the options dialog leaves the
        ' title empty.
        Appli.Lancer(Sub(f)
                         For Each titre In {"Alien", "Brazil", "Heat"}
                             AccueilTests.Saisir(f, titre)
                         Next
                         Dim pagesParPassage As New List(Of Integer)
                         ' BeginPrint opens a new counter and each PrintPage adds to the last one.
                         ' The preview and the print each render once, so two counters are
                         ' expected.
                         AddHandler f.MyPrintDocument.BeginPrint, Sub() pagesParPassage.Add(0)
                         AddHandler f.MyPrintDocument.PrintPage, Sub() pagesParPassage(pagesParPassage.Count - 1) += 1
                         Dim pdf As List(Of String) = Nothing
                         Appli.Reponses.Enqueue(Options())
                         Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(Sub()
                                                                             ' Gives the preview time to render before printing
                                                                             ' from it.
                                                                             Appli.Attendre(1000)
                                                                             ' The preview's print button on Windows (Mono's does nothing).
                                                                             pdf = Imprimer(Sub() CType(frm, PrintPreviewDialog).Document.Print())
                                                                             ' Closing the preview ends the dialog, so the menu
                                                                             ' click can return.
                                                                             frm.Close()
                                                                         End Sub))
                         f.AperçuAvantImpressionToolStripMenuItem.PerformClick()
                         Dim p = Pages(Assert.Single(pdf))
                         ' For a one-page PDF this expects {1, 1}: the preview and the print each
                         ' drew the same number of pages as the PDF.
                         Assert.Equal({p.Length, p.Length}, pagesParPassage)
                         For Each titre In {"Alien", "Brazil", "Heat"}
                             Assert.Contains(titre, p(0))
                         Next
                         ' An empty title gives the collection's name back.
                         Assert.Equal(f.NOM_COLLEC_COURANTE, f.MyPrintDocument.DocumentName)
                     End Sub, Sub() SaveSetting("Ulong", "ListItem", "TIT", "Ancien titre"))
    End Sub
    ' Mono's preview draws on a portrait page whatever the orientation: the landscape table keeps
    ' out of its right margin there. Each font size is typed over the box's value, the second after
    ' the box has taken the first.
    <Fact>
    Public Sub UnApercuEnPaysageTientDansSaPageALaTailleTapee()
        Appli.Lancer(Sub(f)
                         For Each titre In {"Alien", "Brazil", "Heat"}
                             AccueilTests.Saisir(f, titre)
                         Next
                         Dim page As Drawing.Bitmap = Nothing
                         For Each taille In {"12", "7"}
                             ' The queued handlers run later and read this copy of the size for
                             ' their own pass.
                             Dim tapee = taille
                             Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(Sub()
                                                                                 Dim o = CType(frm, Options_Impression)
                                                                                 o.RadioButtonPaysage.Checked = True
                                                                                 o.NumericUpDownPolice.Controls.OfType(Of TextBox)().Single().Text = tapee
                                                                                 o.ButtonOK.PerformClick()
                                                                             End Sub))
                             Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(Sub()
                                                                                 ' PreviewPrintController draws the pages into images
                                                                                 ' instead of sending them to a printer. The first
                                                                                 ' page's image is kept.
                                                                                 Dim apercu As New Drawing.Printing.PreviewPrintController()
                                                                                 CType(frm, PrintPreviewDialog).Document.PrintController = apercu
                                                                                 CType(frm, PrintPreviewDialog).Document.Print()
                                                                                 page = CType(apercu.GetPreviewPageInfo()(0).Image, Drawing.Bitmap)
                                                                                 frm.Close()
                                                                             End Sub))
                             f.AperçuAvantImpressionToolStripMenuItem.PerformClick()
                             ' The font size in force equals the typed text, so the typed value,
                             ' not the box's earlier one, was taken.
                             Assert.Equal(CSng(tapee), f.TAILLE_POLICE)
                         Next
                         ' Only the last pass's page is checked, the one typed at 7. Its 39
                         ' rightmost pixel columns, from x = Width - 39 to Width - 1, must have a
                         ' red component of 255 on every row.
                         For x = page.Width - 39 To page.Width - 1
                             For y = 0 To page.Height - 1
                                 Assert.Equal(255, CInt(page.GetPixel(x, y).R))
                             Next
                         Next
                     End Sub)
    End Sub
End Class
