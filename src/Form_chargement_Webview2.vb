'A stand-in until its issue writes the form: it closes at once, so that it holds up nothing.
Public Class Form_chargement_Webview2
    Inherits System.Windows.Forms.Form

    Private Sub Form_chargement_Webview2_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Close()
    End Sub
End Class
