Public Class Options_Excel

    ''' <summary>
    ''' Lists the grid's columns in their display order, ticked when shown. The posters are offered
    ''' for Excel only (TABLEUR_IMP "Excel"; "Open" is OpenOffice Calc).
    ''' </summary>
    Private Sub Options_Excel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim versExcel As Boolean = Accueil.TABLEUR_IMP = "Excel"
        Text = If(versExcel, "Exporter vers Excel", "Exporter vers OpenOffice Calc")
        CheckBoxImages.Visible = versExcel
        LabelHauteur.Visible = versExcel
        NumericUpDownHauteur.Visible = versExcel
        CheckedListBox1.Items.Clear()
        For j = 0 To Accueil.MonnaieDataGridView.ColumnCount - 1
            Dim colonne = Accueil.MonnaieDataGridView.Columns(Accueil.OrdreChamp(j))
            CheckedListBox1.Items.Add(colonne.HeaderText, colonne.Visible)
        Next
    End Sub

    ''' <summary>
    ''' Position j of the list gives ORDRE_EXCEL(j), the grid column shown there, and
    ''' COLONNES_A_EXPORTER(j), its tick; then the export runs.
    ''' </summary>
    Private Sub ButtonExporter_Click(sender As Object, e As EventArgs) Handles ButtonExporter.Click
        For j = 0 To CheckedListBox1.Items.Count - 1
            Accueil.ORDRE_EXCEL(j) = Accueil.OrdreChamp(j)
            Accueil.COLONNES_A_EXPORTER(j) = CheckedListBox1.GetItemChecked(j)
        Next
        DialogResult = DialogResult.OK
        If Accueil.TABLEUR_IMP = "Excel" Then
            Accueil.Export_excel(CheckBoxImages.Checked, NumericUpDownHauteur.Value)
        Else
            Accueil.Export_OpenOffice()
        End If
    End Sub
End Class
