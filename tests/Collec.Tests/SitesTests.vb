Imports System.Windows.Forms
Imports Collec

' The built-in browser on the film sites and on the poster search, the sites played by the server
' stand-in (started as ServeurTests starts it; it serves Appli.Racine/serveur and 404 otherwise).
Public Class SitesTests
    Implements IDisposable

    Private ReadOnly Serveur As New ServeurTests()
    Private ReadOnly Fichiers As String = Path.Combine(Appli.Racine, "serveur")
    ' What each browser window showed: its address, then the text it displayed.
    Private ReadOnly Pages As New List(Of String)

    Public Sub Dispose() Implements IDisposable.Dispose
        Serveur.Dispose()
    End Sub

    ' Answers the next browser window once its page is in: keeps what it showed, then closes it.
    Private Sub LirePage()
        ' The handler is queued before the click that opens the browser, so it is waiting when the
        ' window appears.
        Appli.Reponses.Enqueue(Sub(frm)
                                   Dim nav = CType(frm, frm_Navigateur)
                                   ' The title moving off "Navigateur" is taken as the sign the
                                   ' page has loaded; this waits at most 200 × 50 ms, about 10 s,
                                   ' and then reads whatever is there.
                                   For i = 1 To 200
                                       If nav.Text <> "Navigateur" Then Exit For
                                       Appli.Attendre(50)
                                   Next
                                   ' Each call adds two entries, the address then the text, so
                                   ' page n's address is at index 2n and its text at 2n+1.
                                   Pages.Add(nav.WebView21.Source.AbsoluteUri)
                                   Pages.Add(nav.WebView21.Text)
                                   nav.Close()
                               End Sub)
    End Sub

    <Fact>
    Public Sub UneEntreeDeSiteEtChoixSiteOuvrentLeNavigateurSurLeSite()
        Dim page = Path.Combine(Fichiers, "www.cinefil.com", "sorties-cinema-de-la-semaine")
        Directory.CreateDirectory(Path.GetDirectoryName(page))
        File.WriteAllText(page, "<html><head><style>h1 {}</style></head><body><h1>Sorties</h1><p>Alien &amp; Brazil</p></body></html>")
        Appli.Lancer(Sub(f)
                         LirePage()
                         f.CHAPITRECOMToolStripMenuItem.PerformClick()
                         ' The expected text shows the page title from the h1, a blank line, then
                         ' the body with the style dropped and the &amp; entity decoded.
                         Assert.Equal({"https://www.cinefil.com/sorties-cinema-de-la-semaine", "https://www.cinefil.com/sorties-cinema-de-la-semaine" & vbCrLf & vbCrLf & "Sorties" & vbCrLf & "Alien & Brazil"}, Pages)
                         Pages.Clear()
                         Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(Sub() CType(frm, ChoixSite).Button2.PerformClick()))
                         LirePage()
                         f.ImportDepuisInternetToolStripMenuItem.PerformClick()
                         Assert.Equal("https://www.allocine.fr/", Pages(0))
                         Assert.Contains("(404) Not Found", Pages(1))
                         Assert.Equal({"NouvelleCollection", "frm_Navigateur", "ChoixSite", "frm_Navigateur"}, Appli.Messages)
                     End Sub)
    End Sub

    <Fact>
    Public Sub UnSiteSuspenduNOuvrePasLeNavigateur()
        ' Only "cinefil" is written to the connector list; the test expects choosing that site to
        ' end in the "connecteur suspendu" message and no browser window.
        File.WriteAllText(Path.Combine(Fichiers, "www.logiciels-demo.example/lanc/videotheque/connecteurs.txt"), "cinefil")
        Appli.Lancer(Sub(f)
                         ' Waits up to 100 × 50 ms, about 5 s, for TEST_BLOCAGE_CONN to become
                         ' true before clicking.
                         For i = 1 To 100
                             If f.TEST_BLOCAGE_CONN Then Exit For
                             Appli.Attendre(50)
                         Next
                         Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(Sub() CType(frm, ChoixSite).Button1.PerformClick()))
                         f.ToolStripButton10.PerformClick()
                         Assert.Equal({"NouvelleCollection", "ChoixSite", "Collec|connecteur suspendu"}, Appli.Messages)
                     End Sub)
    End Sub

    <Fact>
    Public Sub LaRechercheDAfficheChercheLeTitreSansAccents()
        Appli.Lancer(Sub(f)
                         AccueilTests.Saisir(f, "Le Dîner de cons")
                         LirePage()
                         f.RechercherLafficheSurIntrenetToolStripMenuItem.PerformClick()
                         LirePage()
                         f.RechercherLimageToolStripMenuItem.PerformClick()
                         ' "Dîner" loses its accent, spaces are encoded as %20, and " affiche" is
                         ' appended to the query.
                         Dim adresse = "https://www.google.com/search?tbm=isch&q=Le%20Diner%20de%20cons%20affiche"
                         ' Indexes 0 and 2 are the addresses of the two pages, as LirePage adds
                         ' address and text for each.
                         Assert.Equal({adresse, adresse}, {Pages(0), Pages(2)})
                     End Sub)
    End Sub
End Class
