Public Class Recap

    ' Width of a poster in the mosaic, changed by ButtonPlus and ButtonMoins.
    Private largeur As Integer = 120

    ' Accueil shows the open window again rather than a new one: each Show reads the grid and the
    ' menu it comes from anew (a visible form's own Show does nothing under Mono).
    Public Shadows Sub Show()
        MyBase.Show()
        Remplir()
    End Sub

    Private Sub ButtonPlus_Click(sender As Object, e As EventArgs) Handles ButtonPlus.Click
        largeur = Math.Min(largeur + 40, 400)
        Remplir()
    End Sub

    Private Sub ButtonMoins_Click(sender As Object, e As EventArgs) Handles ButtonMoins.Click
        largeur = Math.Max(largeur - 40, 40)
        Remplir()
    End Sub

    ' The records that Accueil's grid shows now, in its order: a mosaic of posters, or one record
    ' a line when the window was opened from "Affiches par ligne".
    Private Sub Remplir()
        Dim parLigne As Boolean = Accueil.ORIGINE_LANCRECAP = "Menu_ligne"
        Dim fiches = From r As DataGridViewRow In Accueil.MonnaieDataGridView.Rows Where Not r.IsNewRow Select CType(r.DataBoundItem, DataRowView)
        ButtonPlus.Visible = Not parLigne
        ButtonMoins.Visible = Not parLigne
        FlowLayoutPanel1.SuspendLayout()
        For Each c As Control In FlowLayoutPanel1.Controls.Cast(Of Control)().ToList()
            For Each p In c.Controls.OfType(Of PictureBox)()
                If p.Image IsNot Nothing Then p.Image.Dispose()
            Next
            c.Dispose()
        Next
        FlowLayoutPanel1.FlowDirection = If(parLigne, FlowDirection.TopDown, FlowDirection.LeftToRight)
        FlowLayoutPanel1.WrapContents = Not parLigne
        For Each fiche In fiches
            FlowLayoutPanel1.Controls.Add(Vignette(fiche, parLigne))
        Next
        FlowLayoutPanel1.ResumeLayout()
    End Sub

    ' A poster (an empty frame for a record without one) with the number and title, and on a line
    ' the main fields. A click on any part goes to the record in Accueil.
    Private Function Vignette(fiche As DataRowView, parLigne As Boolean) As Panel
        Dim hauteur As Integer = If(parLigne, 84, largeur * 3 \ 2)
        Dim cadre As New Panel With {.Cursor = Cursors.Hand}
        Dim poster As New PictureBox With {.Location = New Point(3, 3), .Size = New Size(If(parLigne, 60, largeur), hauteur),
            .SizeMode = PictureBoxSizeMode.Zoom, .BorderStyle = BorderStyle.FixedSingle, .Image = LireAffiche(fiche)}
        Dim texte As New Label With {.AutoEllipsis = True, .Text = fiche("Seq") & " - " & fiche("Particularite").ToString()}
        If parLigne Then
            cadre.Size = New Size(Math.Max(FlowLayoutPanel1.ClientSize.Width - 30, 400), hauteur + 6)
            texte.Bounds = New Rectangle(70, 3, cadre.Width - 75, hauteur)
            texte.Text &= vbCrLf & vbCrLf & "Genre : " & fiche("Matière").ToString() & "     Année : " & fiche("Année").ToString() &
                "     Type de support : " & fiche("Categorie").ToString() & vbCrLf &
                "Réalisateur(s) : " & fiche("Diametre").ToString() & "     Acteurs : " & fiche("NbTirage").ToString()
        Else
            cadre.Size = New Size(largeur + 6, hauteur + 26)
            texte.Bounds = New Rectangle(3, hauteur + 6, largeur, 18)
        End If
        cadre.Controls.AddRange({poster, texte})
        For Each c As Control In {cadre, poster, texte}
            c.Tag = fiche("Seq")
            AddHandler c.Click, AddressOf Fiche_Click
        Next
        Return cadre
    End Function

    Private Shared Function LireAffiche(fiche As DataRowView) As Image
        If IsDBNull(fiche("Avers")) Then Return Nothing
        Try
            Return Image.FromStream(New IO.MemoryStream(CType(fiche("Avers"), Byte())))
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Sub Fiche_Click(sender As Object, e As EventArgs)
        Accueil.NaviguerVersFiche(CType(sender, Control).Tag)
    End Sub
End Class
