Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports Collec

' The makers' server, played by the stand-in stubs/serveur started for each test on a free port;
' the program reaches it through http_proxy.
Public Class ServeurTests
    Implements IDisposable

    ''' <summary>
    ''' Five levels up from the test output folder to the server script and its shipped files.
    ''' </summary>
    Private Shared ReadOnly Stub As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/serveur"))
    ' The folder served: a copy of the shipped one, that a test may change.
    Private ReadOnly Fichiers As String = Path.Combine(Appli.Racine, "serveur")
    ''' <summary>
    ''' The tests write into this folder to change what the server offers: version.txt,
    ''' miseajour.exe and connecteurs.txt.
    ''' </summary>
    Private ReadOnly Videotheque As String = Path.Combine(Fichiers, "www.logiciels-demo.example/lanc/videotheque")
    ' The lines the stand-in printed.
    Private ReadOnly Requetes As New List(Of String)
    Private ReadOnly Serveur As Process

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so each test gets its
    ''' own server and port.
    ''' </summary>
    Public Sub New()
        ' Deleting first restores the shipped files, whatever an earlier test wrote.
        If Directory.Exists(Fichiers) Then Directory.Delete(Fichiers, True)
        FileIO.FileSystem.CopyDirectory(Path.Combine(Stub, "fichiers"), Fichiers)
        ' A listener on port 0 gets a free port from the system. It is released at once so the
        ' server can bind it.
        Dim libre As New TcpListener(IPAddress.Loopback, 0)
        libre.Start()
        Dim port = CType(libre.LocalEndpoint, IPEndPoint).Port
        libre.Stop()
        ' bash runs the start script with the port. Standard output is redirected so each line the
        ' server prints reaches Requetes.
        Dim info As New ProcessStartInfo("bash", $"""{Stub}/demarrer"" {port}") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        info.EnvironmentVariables("FICHIERS") = Fichiers
        Serveur = Process.Start(info)
        ' The handler runs on another thread, hence the lock. A Nothing Data marks the end of the
        ' stream.
        AddHandler Serveur.OutputDataReceived, Sub(s, e)
                                                   SyncLock Requetes
                                                       If e.Data IsNot Nothing Then Requetes.Add(e.Data)
                                                   End SyncLock
                                               End Sub
        Serveur.BeginOutputReadLine()
        ' Polls for the server's listening line. If it never appears, the process is killed and
        ' the constructor throws, failing the test.
        If Not Jusqua(Function() Vu("sur 127.0.0.1:")) Then
            Arreter()
            Throw New Exception("the stand-in did not start")
        End If
        ' Mono reads http_proxy once, when WebRequest.DefaultWebProxy is first built: it is read again here.
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port)
        WebRequest.DefaultWebProxy = WebRequest.GetSystemWebProxy()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Arreter()
        ' Clears the proxy and rebuilds DefaultWebProxy so later code goes direct.
        Environment.SetEnvironmentVariable("http_proxy", Nothing)
        WebRequest.DefaultWebProxy = WebRequest.GetSystemWebProxy()
    End Sub

    Private Sub Arreter()
        ' HasExited guards against killing a process already stopped, as a test may stop it
        ' itself.
        If Not Serveur.HasExited Then Serveur.Kill()
        Serveur.WaitForExit()
    End Sub

    Private Function Vu(texte As String) As Boolean
        SyncLock Requetes
            ' Lines are unescaped before matching, so percent-encoded characters compare as typed.
            Return Requetes.Any(Function(l) Uri.UnescapeDataString(l).Contains(texte))
        End SyncLock
    End Function

    Private Shared Function Jusqua(condition As Func(Of Boolean)) As Boolean
        ' Tries the condition up to 300 times with Appli.Attendre(100) between tries, and returns
        ' False if it never holds.
        For i = 1 To 300
            If condition() Then Return True
            Appli.Attendre(100)
        Next
        Return False
    End Function

    <Fact>
    Public Sub LeServeurRepondEtRecoitLesStatistiques()
        Appli.Lancer(Sub(f)
                         ' The connection check succeeds while the server runs and fails once it
                         ' is killed.
                         Assert.True(f.IsConnectedToInternet())
                         f.EnvoyerPHP2("ESSAI", "un message")
                         Assert.True(Jusqua(Function() Vu("www.editeur-logiciels.example GET /lanc/videotheque/am1.php?machaine=" & Environment.MachineName & "\" & Environment.UserName & "|4.20|ESSAI|un_message HTTP/1.1")))
                         Arreter()
                         Assert.False(f.IsConnectedToInternet())
                     End Sub)
    End Sub

    <Fact>
    Public Sub LaMemeVersionEstAJour()
        Appli.Lancer(Sub(f)
                         ' With the shipped version.txt, the menu reports the program as up to
                         ' date.
                         f.VérifierNouvelleVersionToolStripMenuItem.PerformClick()
                         Assert.Contains("Pas de nouvelle version disponible|Votre logiciel est à jour.     ", Appli.Messages)
                     End Sub)
    End Sub

    ' The first download fails (no installer yet), the second lands in %TEMP%\sc (starting it fails here).
    <Fact>
    Public Sub UneVersionPlusRecenteEstOfferteEtTelechargee()
        ' Publishing 4.3 before start lets the check at launch find a newer version.
        File.WriteAllText(Path.Combine(Videotheque, "version.txt"), "4.3")
        Dim installateur = Path.Combine(Path.GetTempPath(), "sc", "miseajour.exe")
        ' The installer is deleted so that reading it later proves it came from this run's
        ' download.
        If File.Exists(installateur) Then File.Delete(installateur)
        Dim filDuLien As Threading.Thread = Nothing
        ' The setup lambda hooks the indicator's VisibleChanged before start, recording the thread
        ' that shows it.
        Appli.Lancer(Sub(f)
                         Assert.True(Jusqua(Function() f.ToolStripNewVersionDispo.Visible))
                         ' Shown by the window's own thread, not by the one that read the version.
                         Assert.Same(Threading.Thread.CurrentThread, filDuLien)
                         ' A version published since the start: the update window shows the one the menu read.
                         File.WriteAllText(Path.Combine(Videotheque, "version.txt"), "4.4")
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                         Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(Sub() Telecharger(CType(frm, MiseAjour))))
                         f.VérifierNouvelleVersionToolStripMenuItem.PerformClick()
                         ' The first recorded message is skipped. Then come the offer answered
                         ' Yes, the MiseAjour window, and the failure of the first download.
                         Assert.Equal({"Télécharger la dernière version|Une version plus récente du logiciel est disponible." & vbNewLine & "Voulez-vous la télécharger maintenant ?",
                                      "MiseAjour", "Impossible de lire le fichier|Fichier inexistant ou altéré." & vbCrLf & "Essayez à nouveau."}, Appli.Messages.Skip(1))
                         Assert.Equal("Nouvelle version disponible : 4.4", VersionAffichee)
                         Assert.Equal("installateur", File.ReadAllText(installateur))
                         Assert.True(f.VérifierNouvelleVersionToolStripMenuItem.Enabled)
                     End Sub, Sub() AddHandler Collec.My.MyProject.Forms.Accueil.ToolStripNewVersionDispo.VisibleChanged, Sub() filDuLien = Threading.Thread.CurrentThread)
    End Sub

    Private VersionAffichee As String

    ''' <summary>
    ''' The first click downloads while no installer exists and fails. Once Button1 is enabled
    ''' again, the installer is published and a second click downloads it. Running it fails, which
    ''' the server sees as an ECHEC_MAJ request.
    ''' </summary>
    Private Sub Telecharger(maj As MiseAjour)
        VersionAffichee = maj.LabelVersion.Text
        maj.Button1.PerformClick()
        ' Button1 becoming enabled again marks the end of the first attempt.
        Jusqua(Function() maj.Button1.Enabled)
        File.WriteAllText(Path.Combine(Videotheque, "miseajour.exe"), "installateur")
        maj.Button1.PerformClick()
        Jusqua(Function() Vu("ECHEC_MAJ"))
        maj.Close()
    End Sub

    ' Aide > Essayer l'édition Pro, Essayer: no installer on the server (404), the window says so;
    ' the data is handed over first, and with no standard database the trial is still downloaded.
    <Fact>
    Public Sub UnEchecDuTelechargementDeLaVersionProEstSignale()
        Dim basePro = Path.Combine(Appli.Donnees, "FilmsPro", "Data", "DataMoviesDB.mdb")
        Dim echec = "Impossible de lire le fichier|Fichier inexistant ou altéré." & vbCrLf & "Essayez à nouveau."
        ' The second lambda clears the NCC setting before start so the first pass begins from an
        ' empty value.
        Appli.Lancer(Sub(f)
                         ' Clicks Essayer (Button2), waits for it to be enabled again, and closes
                         ' the window.
                         Dim essayer = Sub(frm As Form) frm.BeginInvoke(Sub()
                                                                            Dim pro = CType(frm, VersionPro)
                                                                            pro.Button2.PerformClick()
                                                                            Jusqua(Function() pro.Button2.Enabled)
                                                                            pro.Close()
                                                                        End Sub)
                         Appli.Reponses.Enqueue(essayer)
                         f.MaVidéothèqueProToolStripMenuItem.PerformClick()
                         Assert.Equal({"VersionPro", echec}, Appli.Messages.Skip(1))
                         ' The first pass hands the data over, copying a Pro database, before the
                         ' download fails.
                         Assert.True(File.Exists(basePro))

                         ' The second pass removes the Pro database, clears NCC and moves the
                         ' standard database away.
                         File.Delete(basePro)
                         SaveSetting("MlongP", "ListItem", "NCC", "")
                         File.Move(Appli.CheminBase, Appli.CheminBase & ".ailleurs")
                         Appli.Reponses.Enqueue(essayer)
                         f.MaVidéothèqueProToolStripMenuItem.PerformClick()
                         ' The database is put back at once, for the rest of the test and the
                         ' harness.
                         File.Move(Appli.CheminBase & ".ailleurs", Appli.CheminBase)
                         Assert.Equal({"VersionPro", echec, "VersionPro", echec}, Appli.Messages.Skip(1))
                         ' With no standard database, nothing is copied. The same failure message
                         ' shows that the download was still attempted.
                         Assert.False(File.Exists(basePro))
                     End Sub, Sub() SaveSetting("MlongP", "ListItem", "NCC", ""))
    End Sub

    <Fact>
    Public Sub UnSiteDeLaListeDeBlocageEstSuspendu()
        ' Listing "encyclocine" makes the server's blocklist include this connector at start.
        File.WriteAllText(Path.Combine(Videotheque, "connecteurs.txt"), "encyclocine")
        Appli.Lancer(Sub(f)
                         ' TEST_BLOCAGE_CONN becomes true once the launch has read the blocklist,
                         ' so the menu is clicked only after that.
                         Assert.True(Jusqua(Function() f.TEST_BLOCAGE_CONN))
                         f.EncyclocineToolStripMenuItem.PerformClick()
                         Assert.Contains(Appli.Messages, Function(m) m.EndsWith("|connecteur suspendu"))
                     End Sub)
    End Sub
End Class
