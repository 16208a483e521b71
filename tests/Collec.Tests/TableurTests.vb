Imports System.IO.Compression
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports Collec

' Export of the grid to Excel and Calc through Options_Excel, and import of a sheet of films,
' against the spreadsheet stand-ins.
Public Class TableurTests

    ' Options_Excel answered as a user: only these columns ticked, then Exporter.
    Private Shared Sub Cocher(ParamArray colonnes As String())
        Appli.Reponses.Enqueue(Sub(frm)
                                   Dim o = CType(frm, Options_Excel)
                                   ' The Lien column must start unticked in the dialog, whatever
                                   ' the test then ticks.
                                   Assert.False(o.CheckedListBox1.GetItemChecked(o.CheckedListBox1.Items.IndexOf("Lien")))
                                   ' Every item is set, ticked exactly when it is listed, so
                                   ' earlier choices do not carry over; the order of the arguments
                                   ' has no effect on the export.
                                   For k = 0 To o.CheckedListBox1.Items.Count - 1
                                       o.CheckedListBox1.SetItemChecked(k, colonnes.Contains(o.CheckedListBox1.Items(k)))
                                   Next
                                   ' Exporter is posted rather than clicked inline so the queued
                                   ' handler returns first.
                                   frm.BeginInvoke(Sub() o.ButtonExporter.PerformClick())
                               End Sub)
    End Sub

    ' The stand-in's root object behind the last window of that type.
    Private Shared Function Derriere(Of T As Form)(champ As String) As Object
        ' Last() throws if no window of type T is open, so the export must have opened one before
        ' this call.
        Dim fenetre = Application.OpenForms.OfType(Of T)().Last()
        ' The field is private to the window, hence the reflection; a misspelled field name gives
        ' Nothing from GetField and the call fails.
        Return GetType(T).GetField(champ, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fenetre)
    End Function

    <Fact>
    Public Sub LExportSuitLesColonnesCocheesDansLOrdreDeLaGrille()
        Appli.Lancer(Sub(f)
                         Dim t = f.MonnaieDBDataSet.Monnaie
                         For k = 0 To 1
                             ' Row 0 gets Percee = 1 and row 1 gets 0, which the export shows as
                             ' "Oui" and "Non" in the Vu column.
                             t.Rows(k)("Percee") = 1 - k
                             t.Rows(k)("DateAcquisition") = New Date(2020, 1, 2)
                         Next
                         ' Titre after Vu and Réalisateur (under Mono, before Genre).
                         f.MonnaieDataGridView.Columns("Titre").DisplayIndex = 4
                         ' Lien is hidden and left unticked, so it must not appear in either
                         ' export.
                         f.MonnaieDataGridView.Columns("Lien").Visible = False
                         ' Headings are expected in grid display order, not the order given to
                         ' Cocher below.
                         Dim attendu = {"Vu", "Titre", "Date Acquisition"}

                         Cocher("Titre", "Vu", "Date Acquisition")
                         f.ToolStripSplitButton1.PerformButtonClick()
                         Dim feuille = Derriere(Of Microsoft.Office.Interop.Excel.FenetreClasseur)("_app").Workbooks(1).ActiveSheet
                         ' Four columns are read where three were ticked, so the empty fourth cell
                         ' checks that nothing extra was written.
                         Dim excel = Function(l As Integer) Enumerable.Range(1, 4).Select(Function(c) Convert.ToString(feuille.Cells(l, c).Value)).ToArray()
                         ' Row 1 holds the title, row 2 the headings, and the records start at row
                         ' 3.
                         Assert.Equal("films demo", feuille.Cells(1, 1).Value)
                         Assert.Equal(attendu.Append(""), excel(2))
                         ' The same date is expected as 2020-01-02 in Excel but as 02/01/2020 in
                         ' Calc.
                         Assert.Equal({"Oui", "Film 1", "2020-01-02", ""}, excel(3))
                         Assert.Equal({"Non", "Film 2", "2020-01-02", ""}, excel(4))
                         ' Row 5 is empty because only two records are exported.
                         Assert.Equal({"", "", "", ""}, excel(5))

                         Appli.Attendre(100)
                         Cocher("Titre", "Vu", "Date Acquisition")
                         f.ExporterVersOpenOfficeToolStripMenuItem.PerformClick()
                         Appli.Attendre()
                         ' Calc sheets are indexed from 0 and getCellByPosition takes column then
                         ' row, so every position here is one less than in the Excel checks.
                         Dim calc = Derriere(Of TableurCom.FenetreCalc)("_document").Sheets.getByIndex(0)
                         Dim ligne = Function(l As Integer) Enumerable.Range(0, 4).Select(Function(c) CStr(calc.getCellByPosition(c, l).String)).ToArray()
                         Assert.Equal("films demo", calc.getCellByPosition(0, 0).String)
                         Assert.Equal(attendu.Append(""), ligne(1))
                         Assert.Equal({"Oui", "Film 1", "02/01/2020", ""}, ligne(2))
                         Assert.Equal({"Non", "Film 2", "02/01/2020", ""}, ligne(3))
                         Assert.Equal({"", "", "", ""}, ligne(4))
                         ' Only the two option dialogs are expected as messages, so neither export
                         ' may raise a warning.
                         Assert.Equal({"Options_Excel", "Options_Excel"}, Appli.Messages)
                     End Sub, Sub() AccueilTests.Fiches(2))
    End Sub

    <Fact>
    Public Sub LesAffichesPassentDansExcelALaHauteurChoisie()
        Dim image = Path.Combine(Appli.Racine, "affiche.png")
        Appli.Lancer(Sub(f)
                         ' A blank 200 × 300 PNG is enough to give one record a poster.
                         Using bmp As New Drawing.Bitmap(200, 300)
                             bmp.Save(image, Drawing.Imaging.ImageFormat.Png)
                         End Using
                         ' The copy that the export makes of the poster, left by an earlier run.
                         File.Delete(Path.Combine(Path.GetTempPath(), "sc", "1.jpg"))
                         AccueilTests.Choisir(f.OpenFileDialog1, image)
                         f.BtAvers.PerformClick()
                         Appli.Reponses.Enqueue(Sub(frm)
                                                    Dim o = CType(frm, Options_Excel)
                                                    o.CheckBoxImages.Checked = True
                                                    o.NumericUpDownHauteur.Value = 80
                                                    frm.BeginInvoke(Sub() o.ButtonExporter.PerformClick())
                                                End Sub)
                         f.ExporterVersExcelToolStripMenuItem1.PerformClick()
                         Dim feuille = Derriere(Of Microsoft.Office.Interop.Excel.FenetreClasseur)("_app").Workbooks(1).ActiveSheet
                         ' One shape means one picture was placed, for the single record that has
                         ' a poster.
                         Assert.Equal(1, feuille.Shapes.Count)
                         ' Row 4 is the second record (title row 1, headings row 2), and its
                         ' height must equal the 80 chosen in the dialog.
                         Assert.Equal(80.0, CDbl(feuille.Rows(4).RowHeight))
                         Assert.Equal("Film 2", feuille.Cells(4, 3).Value)
                     End Sub, Sub() AccueilTests.Fiches(2))
    End Sub

    Private Shared ReadOnly Entetes As String() = {"Titre", "Genre", "Support", "Année", "Possession"}

    ' A sheet of films as Excel writes it: a title line, the headings, then the rows.
    Private Shared Sub EcrireXlsx(chemin As String, ParamArray lignes As Object()())
        ' The title goes in B1 and the lines passed in start at row 2, so the first line given,
        ' the headings, lands on row 2.
        Using classeur As New ClosedXML.Excel.XLWorkbook()
            Dim feuille = classeur.Worksheets.Add("Films")
            feuille.Cell(1, 2).Value = "Mes films"
            For l = 0 To lignes.Length - 1
                For c = 0 To lignes(l).Length - 1
                    ' FromObject keeps numbers such as 1979 as numbers, while the ODS writer below
                    ' stores every value as text.
                    feuille.Cell(l + 2, c + 1).Value = ClosedXML.Excel.XLCellValue.FromObject(lignes(l)(c))
                Next
            Next
            classeur.SaveAs(chemin)
        End Using
    End Sub

    ' The same as an OpenDocument sheet (content.xml in a zip), without the title line.
    Private Shared Sub EcrireOds(chemin As String, ParamArray lignes As Object()())
        Dim office As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:office:1.0"
        Dim table As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:table:1.0"
        Dim texte As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:text:1.0"
        ' Each line becomes a table-row and each value a table-cell holding one text:p; with no
        ' title line the headings sit on the first row.
        Dim contenu As New XElement(office + "document-content", New XElement(office + "body", New XElement(office + "spreadsheet",
            New XElement(table + "table", New XAttribute(table + "name", "Films"),
                lignes.Select(Function(l) New XElement(table + "table-row",
                    l.Select(Function(v) New XElement(table + "table-cell", New XElement(texte + "p", v)))))))))
        ' The archive holds only content.xml, which is all the importer is expected to read here.
        Using zip = ZipFile.Open(chemin, ZipArchiveMode.Create)
            Using flux = zip.CreateEntry("content.xml").Open()
                contenu.Save(flux)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub LImportDepuisExcelEtCalcAjouteLesFichesEtLeursListes()
        Dim xlsx = Path.Combine(Appli.Racine, "films.xlsx")
        Dim ods = Path.Combine(Appli.Racine, "films.ods")
        ' A fresh name on each run keeps the poster file from clashing with one left by an earlier
        ' run.
        Dim affiche = Path.Combine(Appli.Racine, Guid.NewGuid().ToString("N") & ".png")
        Appli.Lancer(Sub(f)
                         ' The genre and support written here are expected below to be added to
                         ' the Matière and Categorie lists.
                         EcrireXlsx(xlsx, Entetes, {"Alien", "Science-fiction", "Blu-ray", 1979, "oui"}, {"Brazil", "Drame", "DVD", 1985, "non"})
                         Using grande As New Drawing.Bitmap(1000, 800)
                             grande.Save(affiche)
                         End Using
                         ' The ODS adds an Image column holding the path to a 1000 × 800 picture,
                         ' to check that the import loads and shrinks it.
                         EcrireOds(ods, Entetes.Concat({"Image"}).ToArray(), {"Metropolis", "Muet", "VHS", "1927", "Oui", affiche})
                         AccueilTests.Choisir(f.OpenFileDialog1, xlsx)
                         f.ImporterDepuisExcelToolStripMenuItem.PerformClick()
                         AccueilTests.Choisir(f.OpenFileDialog1, ods)
                         f.ImporterDepuisOpenOfficeCalcToolStripMenuItem.PerformClick()
                         Dim t = AccueilTests.Lignes(f)
                         ' Titre maps to Particularite, Genre to Matière and Support to Categorie;
                         ' "oui", "non" and "Oui" give 1, 0 and 1, so case is ignored.
                         Assert.Equal({"Alien|Science-fiction|Blu-ray|1979|1", "Brazil|Drame|DVD|1985|0", "Metropolis|Muet|VHS|1927|1"},
                                      t.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r("Particularite"), r("Matière"), r("Categorie"), r("Année"), r("Possession"))))
                         ' Seq runs 1, 2, 3 across both files, in import order.
                         Assert.Equal({1, 2, 3}, t.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("Seq"))))
                         ' The picture named in the Image column is stored, reduced to the box.
                         Using image = Drawing.Image.FromStream(New MemoryStream(CType(t.Rows(2)("Avers"), Byte())))
                             Assert.True(image.Width < 1000)
                         End Using
                         Dim liste = Function(nom As String) f.MonnaieDBDataSet.Tables(nom).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString())
                         Assert.Contains("Science-fiction", liste("Matière"))
                         Assert.Contains("VHS", liste("Categorie"))
                         ' One success message is expected for each of the two imports.
                         Assert.Equal(2, Appli.Messages.Where(Function(m) m.Contains("ligne(s) importée(s) avec succès")).Count())
                         ' The folder of the imported files is expected to be stored in this
                         ' setting.
                         Assert.Equal(Appli.Racine, GetSetting("Ulong", "ListItem", "CHFE"))
                     End Sub)
    End Sub

    <Fact>
    Public Sub LImportSArreteALaLimiteDEvaluation()
        Dim xlsx = Path.Combine(Appli.Racine, "films.xlsx")
        Appli.Lancer(Sub(f)
                         EcrireXlsx(xlsx, Entetes, {"A", "Drame", "DVD", 2000, "oui"}, {"B", "Drame", "DVD", 2000, "oui"}, {"C", "Drame", "DVD", 2000, "oui"})
                         AccueilTests.Choisir(f.OpenFileDialog1, xlsx)
                         f.ImporterDepuisExcelToolStripMenuItem.PerformClick()
                         ' The count of 36 together with the message naming 2 lines means only A
                         ' and B are expected to be added, and C is left out.
                         Assert.Equal(36, f.MonnaieTableAdapter.CountDeMonnaie().Value)
                         Assert.Contains(Appli.Messages, Function(m) m.StartsWith("Version d'évaluation|") AndAlso m.Contains("Seules les 2 première(s) ligne(s)"))
                     End Sub, Sub() AccueilTests.Fiches(34))
    End Sub

    <Fact>
    Public Sub UnFichierQuiNEstPasUneFeuilleEstRefuse()
        Dim faux = Path.Combine(Appli.Racine, "films.xlsx")
        Appli.Lancer(Sub(f)
                         ' Plain text under an .xlsx name is used for both menus, so neither
                         ' importer may accept it.
                         File.WriteAllText(faux, "pas une feuille")
                         For Each menu In {f.ImporterDepuisExcelToolStripMenuItem, f.ImporterDepuisOpenOfficeCalcToolStripMenuItem}
                             ' The file is chosen again before each menu, so each import gets its
                             ' own answer from the dialog.
                             AccueilTests.Choisir(f.OpenFileDialog1, faux)
                             menu.PerformClick()
                         Next
                         Assert.Equal(2, Appli.Messages.Where(Function(m) m.EndsWith("|format de fichier non valide")).Count())
                         ' Both imports must be refused without adding any row.
                         Assert.Equal(0, AccueilTests.Lignes(f).Rows.Count)
                     End Sub)
    End Sub
End Class
