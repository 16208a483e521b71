Public Class GenererImages

    ' Writes the poster of each record that Accueil's grid shows as "<number> - <title>.jpg" in the
    ' chosen folder, says how many it wrote, and closes.
    Private Sub ButtonGenerer_Click(sender As Object, e As EventArgs) Handles ButtonGenerer.Click
        If Accueil.FolderBrowserDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim dossier As String = Accueil.FolderBrowserDialog1.SelectedPath
        Dim nombre As Integer = 0
        For Each r As DataGridViewRow In Accueil.MonnaieDataGridView.Rows
            Dim fiche = TryCast(r.DataBoundItem, DataRowView)
            If fiche Is Nothing OrElse IsDBNull(fiche("Avers")) Then Continue For
            ' Characters that a file name cannot hold become "_".
            Dim nom As String = fiche("Seq") & " - " & fiche("Particularite").ToString() & ".jpg"
            For Each c As Char In "\/:*?""<>|"
                nom = nom.Replace(c, "_"c)
            Next
            Try
                Using flux As New IO.MemoryStream(CType(fiche("Avers"), Byte())), affiche As Image = Image.FromStream(flux)
                    affiche.Save(IO.Path.Combine(dossier, nom), Imaging.ImageFormat.Jpeg)
                End Using
                nombre += 1
            Catch ex As Exception
            End Try
        Next
        MsgBox(nombre & " fichier(s) image créé(s) dans " & dossier, MsgBoxStyle.Information, "Générer fichier image")
        Close()
    End Sub
End Class
