' Stand-in for the WebView2 browser control (Microsoft.Web.WebView2, Windows only): a plain text
' box that fetches its Source through the program's web stack (WebClient, so http_proxy applies)
' and shows the address and the page's text, or the error.
Imports System.Net
Imports System.Text.RegularExpressions
Imports Microsoft.Web.WebView2.Core

Namespace Global.Microsoft.Web.WebView2.WinForms
    Public Class WebView2
        Inherits TextBox

        Private adresse As Uri
        Public Event NavigationCompleted As EventHandler(Of CoreWebView2NavigationCompletedEventArgs)

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            BackColor = SystemColors.Window
            ScrollBars = ScrollBars.Vertical
        End Sub

        ' There is no engine to start: the page is fetched when Source is set.
        Public Function EnsureCoreWebView2Async() As Task
            Return Task.FromResult(True)
        End Function

        Public Property Source As Uri
            Get
                Return adresse
            End Get
            Set(value As Uri)
                adresse = value
                Naviguer(value)
            End Set
        End Property

        Private Async Sub Naviguer(page As Uri)
            Text = page.ToString()
            Dim reussi As Boolean
            Dim contenu As String
            Try
                Using client As New WebClient With {.Encoding = System.Text.Encoding.UTF8}
                    contenu = TexteDe(Await client.DownloadStringTaskAsync(page))
                End Using
                reussi = True
            Catch ex As Exception
                contenu = ex.Message
            End Try
            ' A later address or a closed window leaves this one unshown.
            If IsDisposed OrElse page IsNot adresse Then Return
            Text = page.ToString() & vbCrLf & vbCrLf & contenu
            RaiseEvent NavigationCompleted(Me, New CoreWebView2NavigationCompletedEventArgs(reussi))
        End Sub

        ' The page's text: scripts, styles and tags left out, entities decoded, blank lines dropped.
        Private Shared Function TexteDe(html As String) As String
            html = Regex.Replace(html, "<(script|style)\b.*?</\1>", "", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            html = WebUtility.HtmlDecode(Regex.Replace(html, "<[^>]*>", vbLf))
            Return String.Join(vbCrLf, html.Split(CChar(vbLf)).Select(Function(l) l.Trim()).Where(Function(l) l <> ""))
        End Function
    End Class
End Namespace

Namespace Global.Microsoft.Web.WebView2.Core
    Public Class CoreWebView2NavigationCompletedEventArgs
        Inherits EventArgs

        Public ReadOnly Property IsSuccess As Boolean

        Public Sub New(reussi As Boolean)
            IsSuccess = reussi
        End Sub
    End Class
End Namespace
