' Part of the main form: previews the grid for printing, exports it to Excel, draws integer
' check-box cells, and keeps the layout and the bound fields in step. Leaving a row saves the
' current record, unless FLAG_SUP_ADD is set, and each button that opens a reference-list dialog
' saves first. The Excel export reads the grid through two parallel arrays: ORDRE_EXCEL gives the
' grid column for each export position, and COLONNES_A_EXPORTER says whether that position is
' written. Window resizing recomputes UNITE_H and UNITE_V from PictureSite before sizing the grid
' and centring the collection name. Printing titles, the update prompt and the last export type
' are kept as registry settings through GetSetting and SaveSetting.
Imports System.IO
Imports Microsoft.Win32
Imports System.Threading
Imports System.Globalization

Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports Office = Microsoft.Office.Core

Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    Dim MyDataGridViewPrinter As DataGridViewPrinter
    ''' <summary>
    ''' Indexed by export position j1, not by grid column, and read for every grid column, so it
    ''' needs at least as many entries as the grid has columns.
    ''' </summary>
    Public COLONNES_A_EXPORTER() As Boolean
    Public FLAG_SUP_ADD As Boolean
    ''' <summary>
    ''' Width of PictureSite as of the last Redimensionner call, the base for UNITE_H.
    ''' </summary>
    Public LARGEUR_REF As Short
    Public HAUTEUR_REF As Short
    ''' <summary>
    ''' One twenty-ninth of LARGEUR_REF. For example, a PictureSite 580 wide gives 20.
    ''' </summary>
    Public UNITE_H As Single
    Public UNITE_V As Single
    ''' <summary>
    ''' Maps export position j1 to a grid column index, so positions can reorder columns in the
    ''' sheet. It needs at least as many entries as the grid has columns.
    ''' </summary>
    Public ORDRE_EXCEL() As Integer
    Public NEW_VERSION As String

    Friend WithEvents MyPrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents QuantitéTextBox As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents CheckBoxPossession As CheckBox
    Friend WithEvents TxtBoxDateAcq As TextBox
    Friend WithEvents ToolStripNewVersionDispo As ToolStripStatusLabel

    Public Sub ApercuAvantImpression(Paysage As Boolean)

        ' The title falls back to the current collection name when no "TIT" setting has been
        ' stored.
        Dim TitreImpression As String = GetSetting("Ulong", "ListItem", "TIT", NOM_COLLEC_COURANTE)



        MyPrintDocument.DocumentName = TitreImpression
        ' Printing margins are in hundredths of an inch, so each side gets 0.4 inch.
        MyPrintDocument.DefaultPageSettings.Margins = New Drawing.Printing.Margins(40, 40, 40, 40)
        MyPrintDocument.DefaultPageSettings.Landscape = Paysage


        ' A new printer object is built on every preview, so it always reflects the grid's current
        ' rows and the chosen orientation.
        MyDataGridViewPrinter = New DataGridViewPrinter(MonnaieDataGridView, MyPrintDocument, True, True, TitreImpression, New Font("Tahoma", 18, FontStyle.Bold, GraphicsUnit.Point), Color.Black, True)
        Dim PPD As New PrintPreviewDialog

        PPD.Height = 780
        PPD.Width = 1000
        PPD.Document = MyPrintDocument
        PPD.PrintPreviewControl.Zoom = 0.8
        PPD.ShowIcon = False
        PPD.ShowDialog()
        ' ShowDialog returns only when the preview closes, so the dialog is disposed after use.
        PPD.Dispose()


    End Sub

    Private Sub MonnaieDataGridView_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles MonnaieDataGridView.CellBeginEdit
    End Sub
    Private Sub MonnaieDataGridView_RowLeave(sender As Object, e As DataGridViewCellEventArgs) Handles MonnaieDataGridView.RowLeave
        If Me.FLAG_SUP_ADD Then Exit Sub
        ' Saving on RowLeave writes the record before the grid moves to another row.
        SaveEnregistrement()
    End Sub

    ''' <summary>
    ''' Mono's check-box cells tick Boolean values only: the grid's check-box columns, bound to the
    ''' record's flags (0 or 1), draw their box here, ticked where the record holds 1.
    ''' </summary>
    Private Sub MonnaieDataGridView_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles MonnaieDataGridView.CellPainting
        If e.RowIndex < 0 OrElse Not TypeOf e.Value Is Integer OrElse Not TypeOf MonnaieDataGridView.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Exit Sub
        e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
        ' The box is centred on a 13-pixel square with integer division. For example, a cell 60
        ' wide and 22 high gives the point (X + 23, Y + 4). Any non-zero value draws it ticked.
        CheckBoxRenderer.DrawCheckBox(e.Graphics, New Point(e.CellBounds.X + (e.CellBounds.Width - 13) \ 2, e.CellBounds.Y + (e.CellBounds.Height - 13) \ 2), If(e.Value <> 0, VisualStyles.CheckBoxState.CheckedNormal, VisualStyles.CheckBoxState.UncheckedNormal))
        ' Setting Handled stops the default painting, which would otherwise draw the content over
        ' the box.
        e.Handled = True
    End Sub

    Private Sub MonnaieDataGridView_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles MonnaieDataGridView.CellClick
        If Not ToolStripNewVersionDispo.Visible Then Exit Sub
        If VCOMP Then Exit Sub
        ' Only the month number is kept, so the prompt key repeats each year. For example, version
        ' "3.2" in May gives "3.2-5".
        Dim Mois As String = DateAndTime.Month(Date.Now).ToString
        Dim DerniereProposition As String = GetSetting("Ulong", "ListItem", "PMAJ", "")
        ' The prompt appears at most once per version and month: a matching stored key ends the
        ' handler on later clicks.
        If DerniereProposition = NEW_VERSION & "-" & Mois Then Exit Sub
        If NEW_VERSION = "" Then Exit Sub
        ' The key is stored before the question is asked, so answering No also silences the prompt
        ' for the rest of the month.
        SaveSetting("Ulong", "ListItem", "PMAJ", NEW_VERSION & "-" & Mois)
        Dim RES As String = MessageBox.Show("Une version plus récente du logiciel est disponible." & vbCrLf + "Voulez-vous la télécharger maintenant ?",
                                  "Télécharger la dernière version", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
        If RES = vbYes Then MiseAjour.ShowDialog()
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' Pending edits are saved before the modal dialog opens.
        SaveEnregistrement()
        Pays.ShowDialog()

    End Sub

    Private Sub Accueil_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Redimensionner()
    End Sub
    Public Sub Redimensionner()
        LARGEUR_REF = PictureSite.Width
        HAUTEUR_REF = PictureSite.Height

        UNITE_H = LARGEUR_REF / 29
        UNITE_V = HAUTEUR_REF / 29

        ' The grid stretches to the form's bottom, keeping a gap of 2.7 status-strip heights.
        MonnaieDataGridView.Height = Me.Height - MonnaieDataGridView.Top - StatusStrip1.Height * 2.7
        ' The right gap is 15 units. With UNITE_H = 20, the grid ends 300 pixels short of the
        ' form's right edge.
        MonnaieDataGridView.Width = Me.Width - MonnaieDataGridView.Left - 15 * UNITE_H
        ' The units must be computed first, since the name's position depends on the current
        ' toolbar layout.
        PositionNomCollection()

    End Sub
    Private Sub PositionNomCollection()
        Dim Xmin As Integer = ToolStripButton1.Bounds.Left + ToolStripButton1.Width
        Dim Xmax As Integer = ToolStripButton6.Bounds.Left
        Dim LargeurNom As Integer = TextBoxCollecCourante.Width
        ' A name wider than 110% of the gap between the two toolbar buttons is moved to -600, out
        ' of view.
        If LargeurNom > 1.1 * (Xmax - Xmin) Then
            TextBoxCollecCourante.Left = -600
        Else
            ' Example: with Xmin 100, Xmax 500 and a name 200 wide, Left = 100 + (400 - 200) / 2 +
            ' 3 = 203.
            TextBoxCollecCourante.Left = Xmin + (Xmax - Xmin - LargeurNom) / 2 + 3
        End If
        ' The label is centred under the name box, and it follows the box off-screen when the name
        ' is hidden.
        LabelAfficherTout.Left = TextBoxCollecCourante.Left + (TextBoxCollecCourante.Width - LabelAfficherTout.Width) / 2
    End Sub

    Private Sub NotesTextBox_TextChanged(sender As Object, e As EventArgs) Handles NotesTextBox.TextChanged
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)
        With MonnaieDataGridView
            ' Swaps only the display order of grid columns 1 and 2, while their indexes stay the
            ' same.
            .Columns(1).DisplayIndex = 2
            .Columns(2).DisplayIndex = 1
        End With
    End Sub

    ''' <summary>
    ''' HauteurImage sets the row height, the width of the image column and the picture size. It is
    ''' used only when expImage is True.
    ''' </summary>
    Public Sub Export_excel(expImage As Boolean, HauteurImage As Integer)
        'Export Excel classique des datagridviews
        Dim DecalageImage As Integer = 0
        Dim LigneEntete As Integer = 1
        Dim ValeurCellule As String
        Dim PointDecimal As String = "."

        ' With pictures, DecalageImage shifts every data column one to the right so that column 1 holds the
        ' image.
        If expImage Then DecalageImage = 1

        Dim wapp As Excel.Application, wsheet As Excel.Worksheet, wbook As Excel.Workbook
        Dim i As Integer, colonneGrille As Integer, j1 As Integer, colonneFeuille As Integer

        Dim leftPosition As Integer, topPosition As Integer
        Dim RowPicture As Image
        Dim DossierImages As String, FichierImage As String

        ' The en-US culture is used while values are built for Excel. Both exits below reset the
        ' culture to fr-FR rather than to the culture that was in place before.
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("en-US")

        Try
        wapp = New Excel.ApplicationClass
        Catch ex As Exception
            ' Creating the Excel instance is attempted a second time before the user is told that
            ' Excel did not respond.
            Try
                wapp = New Excel.ApplicationClass
            Catch ex1 As Exception
                System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("fr-FR")
                MsgBox("Vérifiez si Excel est correctement installé sur votre PC." + vbCrLf + vbCrLf +
                "Si oui, il est probablement nécessaire de réparer votre suite Office" + vbCrLf +
                "par le panneau de configuration de Windows, rubrique 'Programmes et fonctionnalités' :" + vbCrLf +
                "-Cliquez sur le nom 'Microsoft Office', puis sur 'Modifier'." + vbCrLf +
                      "-Cliquez sur l'option 'Réparer', puis sur 'Continuer'.", vbInformation, "Excel ne répond pas")
                Exit Sub
            End Try
        End Try
        If expImage Then
            ' Exported pictures are written as JPEG files to an "sc" folder under the temp path,
            ' which is created if it is missing.
            If Not My.Computer.FileSystem.DirectoryExists(Path.GetTempPath() + "sc") Then
                Dim di As DirectoryInfo = New DirectoryInfo(Path.GetTempPath())
                di.CreateSubdirectory("sc")
            End If
            DossierImages = Path.GetTempPath() + "sc"
        End If

        Try
            wapp.Visible = True
            wbook = wapp.Workbooks.Add
            wsheet = CType(wbook.ActiveSheet, Excel.Worksheet)
            ' The title is merged across A1:G1, whatever the number of exported columns.
            wsheet.Range("A1:G1").Merge(False)
            Try
                wsheet.Cells(1, 1).Value = NOM_COLLEC_COURANTE
                wsheet.Cells(1, 1).font().bold() = True
                wsheet.Cells(1, 1).Font().color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Brown)
                wsheet.Cells(1, 1).horizontalAlignment = Excel.XlVAlign.xlVAlignCenter
            Catch ex As Exception
            End Try
            ' Row 1 holds the merged title and row LigneEntete = 2 the headers, so grid row i lands on
            ' sheet row i + 3.
            LigneEntete += 1
            colonneFeuille = 0
            For j1 = 0 To MonnaieDataGridView.Columns.Count - 1
                'SE CONCENTRER SRT LE PREMIER INDICE: JAUNE POUR LES NUMEROS DE COLONNE || GRIS POUR LES # ORDRE DE FICHIER
                colonneGrille = ORDRE_EXCEL(j1)
                ' A position whose flag is False is skipped in both the header loop and the row
                ' loop, so headers and values stay aligned.
                If COLONNES_A_EXPORTER(j1) = False Then Continue For

                wsheet.Cells(LigneEntete, colonneFeuille + 1 + DecalageImage).Value = MonnaieDataGridView.Columns(colonneGrille).HeaderText

                Try
                    wsheet.Cells(LigneEntete, colonneFeuille + 1 + DecalageImage).font().bold() = True
                    wsheet.Cells(LigneEntete, colonneFeuille + 1 + DecalageImage).Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.Chartreuse)
                    wsheet.Cells(LigneEntete, colonneFeuille + 1 + DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeLeft).LineStyle = Excel.XlLineStyle.xlContinuous
                    wsheet.Cells(LigneEntete, colonneFeuille + 1 + DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeRight).LineStyle = Excel.XlLineStyle.xlContinuous
                    wsheet.Cells(LigneEntete, colonneFeuille + 1 + DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlContinuous
                    wsheet.Cells(LigneEntete, colonneFeuille + 1 + DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous
                Catch ex As Exception
                End Try
                ' colonneFeuille counts only exported columns, so skipped ones leave no gap in the sheet.
                colonneFeuille += 1
            Next j1
            wsheet.Rows(2).select()
            For i = 0 To MonnaieDataGridView.Rows.Count - 1
                colonneFeuille = 0
                If expImage = True Then
                    wsheet.Rows(i + 1 + LigneEntete).RowHeight = HauteurImage
                    ' Column 1 is widened to 0.14 of the picture height. For example, 100 gives a
                    ' column width of 14.
                    wsheet.Cells(1).ColumnWidth = HauteurImage * 0.14
                Else
                    wsheet.Rows(i + 1 + LigneEntete).RowHeight = 15
                End If

                For j1 = 0 To MonnaieDataGridView.Columns.Count - 1
                    colonneGrille = ORDRE_EXCEL(j1)
                    If COLONNES_A_EXPORTER(j1) = False Then Continue For

                    Try
                        ' A cell whose Value is Nothing throws on ToString. The error is passed to
                        ' EnvoyerPHP2 and the cell is exported blank.
                        ValeurCellule = MonnaieDataGridView.Item(colonneGrille, i).Value.ToString
                    Catch ex As Exception
                        EnvoyerPHP2("EXCEL_ERREUR_cellule", ex.Message)
                        ValeurCellule = ""
                    End Try

                    'CONVERTIR LE CODE BINAIRE POSSESSION EN : OUI / NON
                    If colonneGrille = 2 Or colonneGrille = 16 Or colonneGrille = 20 Or colonneGrille = 21 Then
                        If ValeurCellule = "1" Then ValeurCellule = "Oui"
                        If ValeurCellule = "0" Then ValeurCellule = "Non"
                    End If
                    If expImage = True Then
                        ' Pictures are added only at position 0, once per row, so no picture is
                        ' placed when position 0 is not exported.
                        If j1 = 0 Then
                            Try
                                ' The image column's header cell is styled here, once for each
                                ' grid row.
                                wsheet.Cells(LigneEntete, DecalageImage).font().bold() = True
                                wsheet.Cells(LigneEntete, DecalageImage).Interior.Color = System.Drawing.ColorTranslator.ToOle(System.Drawing.Color.LightGray)
                                wsheet.Cells(LigneEntete, DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeLeft).LineStyle = Excel.XlLineStyle.xlContinuous
                                wsheet.Cells(LigneEntete, DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeRight).LineStyle = Excel.XlLineStyle.xlContinuous
                                wsheet.Cells(LigneEntete, DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlContinuous
                                wsheet.Cells(LigneEntete, DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous
                            Catch ex As Exception
                            End Try
                            ' Row i is made current before the picture box and the ID box are
                            ' read, so their contents at that moment are what get saved.
                            MonnaieDataGridView.CurrentCell = MonnaieDataGridView.Rows(i).Cells(0)
                            MonnaieDataGridView.CurrentRow.Selected = True
                            If Not AversPictureBox.Image Is Nothing Then
                                RowPicture = AversPictureBox.Image
                                ' The file is named after the ID box text. A later row with the
                                ' same ID overwrites the earlier file.
                                FichierImage = Path.Combine(DossierImages, IDTextBox.Text + ".jpg")
                                Try
                                    RowPicture.Save(FichierImage, Imaging.ImageFormat.Jpeg)
                                Catch ex As Exception
                                End Try
                                ' Example with HauteurImage 100: left = cell left + 2 + 1.61, then
                                ' rounded to an Integer. The picture is 71 wide and 100 high.
                                leftPosition = wsheet.Cells(i + 1 + LigneEntete, colonneFeuille + 1).left + 2 + (HauteurImage * 0.14 * 0.115)
                                topPosition = wsheet.Cells(i + 1 + LigneEntete, colonneFeuille + 1).top
                                Try
                                    ' If Save failed above, AddPicture may find no file. The error
                                    ' is then passed to EnvoyerPHP2 and the row is left without a
                                    ' picture.
                                    wsheet.Shapes.AddPicture(FichierImage, Office.MsoTriState.msoFalse, Office.MsoTriState.msoCTrue, leftPosition, topPosition, 0.71 * HauteurImage, HauteurImage)
                                Catch ex As Exception
                                    EnvoyerPHP2("EXCEL_ERREUR_wsheet.Shapes", ex.Message)
                                End Try
                            End If
                        End If

                    End If
                    If colonneGrille = 17 Or colonneGrille = 23 Then
                        'formattage pour été fr
                        If ValeurCellule.Length > 6 Then
                            Try
                                ValeurCellule = DateTime.Parse(ValeurCellule).ToString("yyyy-MM-dd")
                            Catch ex As Exception
                            End Try
                        End If
                    End If

                    ' PointDecimal is "." so "12,50" becomes "12.50", which the en-US culture
                    ' reads as a number.
                    If colonneGrille = 18 Then ValeurCellule = ValeurCellule.Replace(",", PointDecimal)

                    Try
                        ' The sheet column skips the image column when DecalageImage is 1, and
                        ' colonneFeuille rises only for exported positions.
                        wsheet.Cells(i + 1 + LigneEntete, colonneFeuille + 1 + DecalageImage).value = ValeurCellule
                    Catch ex As Exception
                        wsheet.Cells(i + 1 + LigneEntete, colonneFeuille + 1 + DecalageImage).value = ""
                    End Try
                    Try
                        wsheet.Cells(i + 1 + LigneEntete, colonneFeuille + 1 + DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeLeft).LineStyle = Excel.XlLineStyle.xlContinuous
                        wsheet.Cells(i + 1 + LigneEntete, colonneFeuille + 1 + DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeRight).LineStyle = Excel.XlLineStyle.xlContinuous
                        wsheet.Cells(i + 1 + LigneEntete, colonneFeuille + 1 + DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeBottom).LineStyle = Excel.XlLineStyle.xlContinuous
                        wsheet.Cells(i + 1 + LigneEntete, colonneFeuille + 1 + DecalageImage).Borders(Excel.XlBordersIndex.xlEdgeTop).LineStyle = Excel.XlLineStyle.xlContinuous
                    Catch ex As Exception
                    End Try
                    colonneFeuille += 1
                Next j1
            Next i

            Try
                ' AutoFit runs after all values are written, so widths match the longest text. It
                ' can also resize the image column set above.
                wsheet.Columns.AutoFit()
            Catch ex As Exception
            End Try


            wapp.Visible = True
            ' Excel is left open under the user's control once the export finishes.
            wapp.UserControl = True
            ' "E" is stored as the last export type only when the whole export succeeds.
            SaveSetting("Ulong", "ListItem", "TEXP", "E")
        Catch ex As Exception
            ' Any failure inside the export is shown to the user, and what was already written
            ' stays in the open workbook.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Erreur")
        End Try
        System.Threading.Thread.CurrentThread.CurrentCulture = System.Globalization.CultureInfo.CreateSpecificCulture("fr-FR")

    End Sub

    Private Sub ExporterVersExcelToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExporterVersExcelToolStripMenuItem.Click
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)
        Options.ShowDialog()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs)
        MsgBox(MonnaieDataGridView.Columns(3).DisplayIndex)
    End Sub

    Private Sub DateTimePicker1_Enter(sender As Object, e As EventArgs) Handles DateTimePicker1.Enter


        If IsDate(TxtBoxDateAcq.Text) = True Then
            ' The picker takes the text box date only when the text parses as a date. Otherwise it
            ' keeps its current value.
            DateTimePicker1.Value = TxtBoxDateAcq.Text

        Else

        End If


    End Sub

    Private Sub DateTimePicker1_RegionChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub DateTimePicker1_ValueChanged_1(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        ' The picker's formatted text is copied back, so picking a date updates the bound text
        ' box.
        TxtBoxDateAcq.Text = DateTimePicker1.Text
    End Sub

    Private Sub TxtBoxDateAcq_TextChanged(sender As Object, e As EventArgs) Handles TxtBoxDateAcq.TextChanged
        ' Text made only of spaces is replaced by "". Setting "" again on the next TextChanged
        ' makes no change, so this does not loop.
        If Trim(TxtBoxDateAcq.Text) = "" Then TxtBoxDateAcq.Text = ""

    End Sub

    Private Sub Button5_Click_1(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub MonnaieBindingSource_AddingNew(sender As Object, e As System.ComponentModel.AddingNewEventArgs) Handles MonnaieBindingSource.AddingNew
    End Sub


    ''' <summary>
    ''' With no current record (a list left empty), the fields show none, as .NET's binding leaves them
    ''' and Mono's does not: Mono's gives no new current record when a search empties the list.
    ''' </summary>
    Private Sub MonnaieBindingSource_CurrentChanged(sender As Object, e As EventArgs) Handles MonnaieBindingSource.CurrentChanged, MonnaieBindingSource.ListChanged
        ' Fields are cleared only when the list is empty. Otherwise normal binding shows the
        ' current record.
        If MonnaieBindingSource.Count > 0 Then Exit Sub
        For Each liaison As Binding In MonnaieBindingSource.CurrencyManager.Bindings
            ' A list shows its text (Mono's refuses an empty SelectedValue).
            Dim propriete = System.ComponentModel.TypeDescriptor.GetProperties(liaison.Control)(If(liaison.PropertyName = "SelectedValue", "Text", liaison.PropertyName))
            ' Each bound property is reset to its type's default, for example False for a Boolean
            ' or 0 for an Integer, and Nothing for reference types such as Text.
            propriete.SetValue(liaison.Control, If(propriete.PropertyType.IsValueType, Activator.CreateInstance(propriete.PropertyType), Nothing))
        Next
    End Sub

    Private Sub MonnaieDataGridView_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles MonnaieDataGridView.RowsRemoved
    End Sub


    Private Sub MonnaieDataGridView_UserAddedRow(sender As Object, e As DataGridViewRowEventArgs) Handles MonnaieDataGridView.UserAddedRow
    End Sub

    Private Sub Valeur_estiméeTextBox_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        SaveEnregistrement()
        Devises.ShowDialog()
    End Sub


    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        SaveEnregistrement()
        FrmCategorie.ShowDialog()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        SaveEnregistrement()
        Appreciation.ShowDialog()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        SaveEnregistrement()
        Matière.ShowDialog()
    End Sub

    Private Sub CheckBoxPossession_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxPossession.CheckedChanged
        ' Unchecking clears the quantity. Checking fills in NBEXEMPLAIRES_DEFAUT unless that
        ' setting is "None", in which case the quantity is left as it is.
        If CheckBoxPossession.Checked = False Then
            QuantitéTextBox.Text = ""
        Else
            If NBEXEMPLAIRES_DEFAUT <> "None" Then QuantitéTextBox.Text = NBEXEMPLAIRES_DEFAUT
        End If
    End Sub

    Private Sub QuantitéTextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles QuantitéTextBox.KeyPress
        ' Control characters such as Backspace (code 8) are below the space character and are
        ' always allowed.
        If Asc(e.KeyChar) < Asc(" ") Then
            e.Handled = False
        ElseIf Asc(e.KeyChar) > Asc("/") And Asc(e.KeyChar) < Asc(":") Then
            e.Handled = False
        Else
            ' Every other key is swallowed and a message explains that only digits are accepted.
            e.Handled = True
            MsgBox("Seuls les caractères numériques sont acceptés dans ce champ.", MsgBoxStyle.Information, "Ma Vidéothèque")

        End If
    End Sub

    Private Sub QuantitéTextBox_TextChanged(sender As Object, e As EventArgs) Handles QuantitéTextBox.TextChanged
        ' Whitespace-only text becomes "", which keeps Val working on an empty value. For example,
        ' "  " gives Val("") = 0.
        If Trim(QuantitéTextBox.Text) = "" Then QuantitéTextBox.Text = ""
        Try
            If Val(QuantitéTextBox.Text) > 0 Then
            Else
            End If
        Catch ex As Exception
        End Try

    End Sub


End Class
