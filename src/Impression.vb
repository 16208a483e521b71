''' <summary>
''' Closes itself first, then has Accueil preview or print either a single record (RadioButtonFiche)
''' or multiple records, depending on the chosen button.
''' </summary>
Public Class Impression

    Private Sub ButtonApercu_Click(sender As Object, e As EventArgs) Handles ButtonApercu.Click
        Me.Close()
        If RadioButtonFiche.Checked Then Accueil.AperçuUnitaire() Else Accueil.AperçuMultiple()
    End Sub

    Private Sub ButtonImprimer_Click(sender As Object, e As EventArgs) Handles ButtonImprimer.Click
        Me.Close()
        If RadioButtonFiche.Checked Then Accueil.ImpressionUnitaire() Else Accueil.ImpressionMultiple()
    End Sub
End Class
