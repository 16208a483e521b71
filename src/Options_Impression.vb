Public Class Options_Impression

    Private Sub Options_Impression_Load(sender As Object, e As EventArgs) Handles Me.Load
        If Accueil.TABLEUR_IMP = "Aperçu" Then ButtonOK.Text = "Aperçu" Else ButtonOK.Text = "Imprimer"
        ' An empty title leaves TIT unset: the readers then take the collection's name.
        TextBoxTitre.Text = GetSetting("Ulong", "ListItem", "TIT", "")
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        ' Mono's NumericUpDown can miss a number typed over its value after it has taken one: the size is
        ' the number the box shows.
        Dim taille As Decimal
        If Decimal.TryParse(NumericUpDownPolice.Text, taille) Then NumericUpDownPolice.Value = Math.Min(Math.Max(taille, NumericUpDownPolice.Minimum), NumericUpDownPolice.Maximum)
        Accueil.TAILLE_POLICE = NumericUpDownPolice.Value
        If Trim(TextBoxTitre.Text) = "" Then
            Try
                DeleteSetting("Ulong", "ListItem", "TIT")
            Catch ex As Exception
            End Try
        Else
            SaveSetting("Ulong", "ListItem", "TIT", TextBoxTitre.Text)
        End If
        Me.Close()
        If Accueil.TABLEUR_IMP = "Aperçu" Then
            Accueil.ApercuAvantImpression(RadioButtonPaysage.Checked)
        Else
            Accueil.ImpressionTableau(RadioButtonPaysage.Checked)
        End If
    End Sub
End Class
