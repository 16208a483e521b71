Imports System.IO
Imports System.ComponentModel

Public Class MiseAjour

    Public NOM_FICHIER_EXE As String = "miseajour.exe"
    ''' <summary>
    ''' Download folder; its sc subfolder is created on load, before any download can start.
    ''' </summary>
    Public tempPath As String = Path.GetTempPath() & "sc\"

    ''' <summary>
    ''' WithEvents lets the progress and completion handlers below receive this client's events.
    ''' </summary>
    Private WithEvents clientWeb As Net.WebClient

    Private Sub MiseAjour_Load(sender As Object, e As EventArgs) Handles Me.Load
        LabelVersion.Text = "Nouvelle version disponible : " & Accueil.NEW_VERSION
        Directory.CreateDirectory(Path.GetTempPath() & "sc")
    End Sub

    'l'installateur est à côté de version.txt
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Both update triggers stay disabled until the download completes, so no second download
        ' starts meanwhile.
        Button1.Enabled = False
        Accueil.VérifierNouvelleVersionToolStripMenuItem.Enabled = False
        Label1.Visible = True
        LabelPourcent.Visible = True
        ProgressBar1.Visible = True
        clientWeb = New Net.WebClient
        ' Asynchronous: the form stays responsive, and progress and completion arrive through the
        ' handlers below.
        clientWeb.DownloadFileAsync(New Uri("https://www.logiciels-demo.example/lanc/videotheque/" & NOM_FICHIER_EXE), tempPath & NOM_FICHIER_EXE)
    End Sub

    Private Sub clientWeb_DownloadProgressChanged(sender As Object, e As Net.DownloadProgressChangedEventArgs) Handles clientWeb.DownloadProgressChanged
        LabelPourcent.Text = e.ProgressPercentage & "%"
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    ' A failed download leaves an empty file behind: its error is what tells.
    Private Sub Downloaded(sender As Object, e As AsyncCompletedEventArgs) Handles clientWeb.DownloadFileCompleted
        If e.Error Is Nothing Then
            Try
                ' The update is reported before the installer starts; End then stops this program
                ' at once, so the lines after the Try run only on failure.
                Accueil.EnvoyerPHP2("MAJ", Accueil.NEW_VERSION)
                Process.Start(tempPath & NOM_FICHIER_EXE)
                End
            Catch ex As Exception
                ' If starting the installer fails, the error is reported with the temp path, and
                ' the buttons are re-enabled below.
                Accueil.EnvoyerPHP2("ECHEC_MAJ : " & tempPath, ex.Message)
            End Try
        Else
            MsgBox("Fichier inexistant ou altéré." & vbCrLf & "Essayez à nouveau.", MsgBoxStyle.Information, "Impossible de lire le fichier")
        End If
        Button1.Enabled = True
        Accueil.VérifierNouvelleVersionToolStripMenuItem.Enabled = True
    End Sub

End Class
