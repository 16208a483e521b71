Imports Microsoft.Web.WebView2.Core

Public Class frm_Navigateur

    ' The page to open, set by the caller before ShowDialog.
    Public ADRESSE_A_LANCER As String

    Private Sub frm_Navigateur_Load(sender As Object, e As EventArgs) Handles Me.Load
        WebView21.Source = New Uri(ADRESSE_A_LANCER)
    End Sub

    Private Sub WebView21_NavigationCompleted(sender As Object, e As CoreWebView2NavigationCompletedEventArgs) Handles WebView21.NavigationCompleted
        Me.Text = WebView21.Source.Host & " - Navigateur"
    End Sub
End Class
