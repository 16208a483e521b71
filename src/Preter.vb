Public Class Preter

    ''' <summary>
    ''' The borrowers of the Emprunteurs list, none chosen, and today's date.
    ''' </summary>
    Private Sub Preter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ComboBox1.Items.Clear()
        For Each ligne As DataRow In Accueil.MonnaieDBDataSet.Devises.Rows
            ComboBox1.Items.Add(ligne("Devises").ToString)
        Next
        ComboBox1.Text = ""
        DateTimePicker1.Value = Today
    End Sub

    ''' <summary>
    ''' Fills the record's loan fields on Accueil and saves it: a new borrower joins the list then.
    ''' </summary>
    Private Sub ButtonPreter_Click(sender As Object, e As EventArgs) Handles ButtonPreter.Click
        If Trim(ComboBox1.Text) = "" Then
            MsgBox("Indiquez l'emprunteur", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Accueil.DevisesComboBox.Text = Trim(ComboBox1.Text)
        Accueil.TextBoxDatePret.Text = DateTimePicker1.Value.ToShortDateString
        Accueil.CheckBoxPrété.Checked = True
        Accueil.SaveEnregistrement()
        Me.Close()
    End Sub
End Class
