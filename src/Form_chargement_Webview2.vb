Public Class Form_chargement_Webview2

    ' Shown beside the main window while it loads: it leaves the focus there.
    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    ' Readies the browser control, then closes: an open window would keep the program running
    ' after the main window closes.
    Private Async Sub Form_chargement_Webview2_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Await WebView21.EnsureCoreWebView2Async()
        Close()
    End Sub
End Class
