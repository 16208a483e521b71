''' <summary>
''' Gives the record shown in Accueil a new number. The label shows its current number and title.
''' The button checks the typed number, saves the record, and rewrites its Seq. It then resets the
''' collection's sequence, reloads Accueil and moves to the renumbered record.
''' </summary>
Public Class RenumFiche

    Private Sub RenumFiche_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = "Fiche n° " & Accueil.IDTextBox.Text & " : " & Accueil.TextBoxParticularite.Text
        TextBox1.Text = ""
    End Sub

    ' Gives the current record the number typed when no record of the collection has it.
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim numero As Integer
        ' TryParse rejects empty text, decimals, words and values beyond Integer. Zero and
        ' negatives fail the second test; " 12 " is trimmed and gives 12.
        If Not Integer.TryParse(Trim(TextBox1.Text), numero) OrElse numero < 1 Then
            MsgBox("Veuillez saisir un numéro de fiche (nombre entier positif).", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim collec As String = Accueil.NOM_COLLEC_COURANTE
        If Accueil.MonnaieTableAdapter.SeqExist(numero, collec) > 0 Then
            MsgBox("Le numéro " & numero & " est déjà attribué à une autre fiche.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Accueil.SaveEnregistrement()
        ' Current is Nothing when the binding source holds no record; then nothing is renumbered
        ' and the window just closes.
        Dim fiche As DataRowView = Accueil.MonnaieBindingSource.Current
        If fiche IsNot Nothing Then
            ' The record is picked by its old Seq together with its Particularite, both read from
            ' the current row.
            Accueil.MonnaieTableAdapter.METTRE_A_JOUR_SEQ(numero, collec, CInt(fiche("Seq")), fiche("Particularite").ToString, collec)
            Accueil.SequenceTableAdapter.MettreAJourSequence(CInt(Accueil.MonnaieTableAdapter.ScalarQuery(collec)), collec)
            ' AfficherTout reloads the data first, so the grid already holds the new number when
            ' NaviguerVersFiche looks for it.
            Accueil.AfficherTout(False)
            Accueil.NaviguerVersFiche(numero)
        End If
        Me.Close()
    End Sub
End Class
