Public Class Renumerotation

    ' Numbers the current collection's records 1..n in title order. The Num1 flag that each
    ' renumbered record gets keeps it from being taken again for a later record's old number.
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim collec As String = Accueil.NOM_COLLEC_COURANTE
        Accueil.SaveEnregistrement()
        Dim fiches As New MonnaieDBDataSet.MonnaieDataTable()
        Accueil.MonnaieTableAdapter.FillByOrdreTitre(fiches, collec)
        Dim numero As Integer = 0
        For Each fiche As DataRow In fiches.Rows
            numero += 1
            Accueil.MonnaieTableAdapter.METTRE_A_JOUR_SEQ_NUM1(numero, collec, CInt(fiche("Seq")), fiche("Particularite").ToString, collec)
        Next
        Accueil.MonnaieTableAdapter.REMETTRE_FLAG_NUM1_A_0(collec)
        Accueil.SequenceTableAdapter.MettreAJourSequence(numero, collec)
        Accueil.AfficherTout(False)
        Me.Close()
    End Sub
End Class
