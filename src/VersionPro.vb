Imports System
Imports System.Net
Imports System.IO
Imports System.ComponentModel 'permet de télécharger un fichier

Public Class VersionPro

    ''' <summary>
    ''' Name of the installer, used both in the download URL and as the file name saved under
    ''' tempPath, so the two always match.
    ''' </summary>
    Public NOM_FICHIER_EXE As String = "MaVideothequePro.exe"
    ''' <summary>
    ''' The trailing backslash lets file names be appended directly, giving for example the temp
    ''' folder plus "sc\MaVideothequePro.exe".
    ''' </summary>
    Public tempPath As String = Path.GetTempPath() & "sc\"

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Opening the page needs a connection, so without one the user is told and nothing is
        ' launched.
        If Not Accueil.IsConnectedToInternet() Then
            MsgBox("Veuillez vous connecter à Internet", MsgBoxStyle.Information, "Pas de connexion")
            Exit Sub
        End If

        Accueil.LancerPageWeb3("https://www.videotheque-logiciel.example/MaVideothequePro.html")
    End Sub

    Private Sub VersionPro_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The download in Button2_Click writes into tempPath, and that folder has to exist
        ' beforehand, so it is created here when the form loads.
        If My.Computer.FileSystem.DirectoryExists(Path.GetTempPath() & "sc") = False Then
            Dim di As New DirectoryInfo(Path.GetTempPath())
            di.CreateSubdirectory("sc")
        End If
    End Sub

    ''' <summary>
    ''' WithEvents lets clientWeb_DownloadProgressChanged attach through Handles, while the
    ''' completion handler is added by hand after each new client is created.
    ''' </summary>
    Private WithEvents clientWeb As Net.WebClient

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The button stays disabled until a failure path below turns it back on, which prevents a
        ' second click from starting a parallel download.
        Me.Button2.Enabled = False
        ' Without any earlier data or Pro executable, no question is asked and the answer stays
        ' Yes, so data is carried over by default.
        Dim reponse As String = vbYes
        Dim version_detected As Boolean = False
        Dim version_detected_file As Boolean = False
        'regarde si la données sont déjà enregistrés
        If GetSetting("MlongP", "ListItem", "NCC", "") <> "" Then
            version_detected = True
        End If

        ' The Pro executable is looked for in a sibling folder of the current application's
        ' folder, not inside it.
        Dim path_exe_pro As String = Directory.GetParent(My.Application.Info.DirectoryPath).ToString() & "\MaVideothequePro\Ma Vidéothèque Pro.exe"
        If My.Computer.FileSystem.FileExists(path_exe_pro) Then
            version_detected_file = True
        End If


        If version_detected = True Or version_detected_file = True Then
            reponse = MsgBox("Souhaitez-vous utilisez vos données dans la version Pro?", MsgBoxStyle.YesNo, "Transferer les données actuelles")
        End If

        ' It is set to False only when a Pro database already exists; that case then falls through
        ' to the settings copy at the check below.
        Dim enter_data As Boolean = True
        'erreur pas possible sans reinitialiser les données (effacé)
        If version_detected = False Then
            If reponse = vbYes Then

                Dim local_data_dir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

                If My.Computer.FileSystem.DirectoryExists(local_data_dir & "\FilmsPro\Data") = False Then
                    Dim di As New DirectoryInfo(local_data_dir)
                    di.CreateSubdirectory("FilmsPro\Data")
                End If

                ' Example: with no Pro database but a standard one present, the database is copied
                ' and NCC is taken from the Ulong key, so enter_data stays True and the later
                ' settings block is skipped.
                If My.Computer.FileSystem.FileExists(local_data_dir & "\FilmsPro\Data\DataMoviesDB.mdb") = False Then
                    'sans base standard, il n'y a pas de données à transférer
                    If My.Computer.FileSystem.FileExists(local_data_dir & "\Films\Data\DataMoviesDB.mdb") Then
                        ' The False argument means an existing target is not overwritten, although
                        ' the check above has already ruled that case out.
                        My.Computer.FileSystem.CopyFile(local_data_dir & "\Films\Data\DataMoviesDB.mdb", local_data_dir & "\FilmsPro\Data\DataMoviesDB.mdb", False)

                        SaveSetting("MlongP", "ListItem", "NCC", GetSetting("Ulong", "ListItem", "NCC", "films demo"))
                    End If
                Else
                    enter_data = False

                End If

            End If


        End If

        ' The Pro settings are filled in only if the user said Yes and either earlier Pro settings
        ' exist or a Pro database was already present, so that CHB points the Pro version at the
        ' standard Films data folder.
        If reponse = vbYes And (version_detected = True Or enter_data = False) Then
            'on copie le chemin d'accès du fichier DataMooviesDB.Mdb et on le sauvegarde dans le QUE DONNEES FILMS PRO
            'la clé CHB de FilmsPRO recoit le chemin de la vidéothèque actuel Films
            Dim local_data_dir As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Films\Data"
            SaveSetting("MlongP", "ListItem", "CHB", local_data_dir)
            'enregistre le premier user enregistré de films
            SaveSetting("MlongP", "ListItem", "NCC", GetSetting("Ulong", "ListItem", "NCC", "films demo"))

            'avant on avait déjà un chemin d'accès enregistré et une premiere utilisation


        End If

        ' When the Pro executable is present it is started and End closes this application at
        ' once, so the reinstall question and the download below are reached only without that
        ' file.
        If version_detected_file = True Then
            Process.Start(path_exe_pro)
            End
        End If

        If version_detected = True Then
            Dim reponse_reinstall As String = MsgBox("Ma Vidéothèque Pro a déjà été installé sur ce PC. Souhaitez vous installer à nouveau la version d'évaluation ? ", MsgBoxStyle.YesNo, "Réinstaller Ma Vidéothèque Pro")

            ' If Pro cannot be started, the error is shown and the button comes back, so the user
            ' can try again.
            If reponse_reinstall = vbNo Then
                Try
                    Process.Start(path_exe_pro)
                    Threading.Thread.Sleep(20)
                    End
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Information, "Erreur")
                    Me.Button2.Enabled = True
                    Exit Sub
                End Try

            End If

        End If

        ' This check comes after all the settings work, so that data is already carried over even
        ' when the download cannot begin.
        If Not Accueil.IsConnectedToInternet() Then
            MsgBox("Veuillez vous connecter à Internet", MsgBoxStyle.Information, "Pas de connexion")
            Me.Button2.Enabled = True
            Exit Sub
        End If


        ' The form is made taller to show the progress controls, which are hidden until a download
        ' starts.
        Me.Height = 365
        Label1.Visible = True
        Label2.Visible = True
        LabelPourcent.Visible = True
        ProgressBar1.Visible = True

        ' A new client is created on each attempt, and its completion handler is attached before
        ' the asynchronous download starts.
        clientWeb = New System.Net.WebClient
        AddHandler Me.clientWeb.DownloadFileCompleted, AddressOf Downloaded
        Me.clientWeb.DownloadFileAsync(New System.Uri("https://www.videotheque-logiciel.example/" & NOM_FICHIER_EXE), tempPath & NOM_FICHIER_EXE)


    End Sub


    'Sous Mono, un téléchargement échoué laisse un fichier vide : son erreur compte comme un fichier absent.
    Private Sub Downloaded(sender As Object, e As AsyncCompletedEventArgs)
        If e.Error Is Nothing AndAlso IO.File.Exists(tempPath & NOM_FICHIER_EXE) Then
            Try
                ' The report goes out first, then the installer is launched, and End closes this
                ' application so it does not keep running alongside the installer.
                Accueil.EnvoyerPHP2("VPRO", Accueil.VERSION_COURANTE)
                Process.Start(tempPath & NOM_FICHIER_EXE)
                End
            Catch ex As Exception
                Me.Button2.Enabled = True
                ' When launching fails, the temp path and error text are reported and the button
                ' is enabled again, so the user can try once more.
                Accueil.EnvoyerPHP2("ECHEC_VPRO : " & tempPath, ex.Message)
                MsgBox(ex.Message, MsgBoxStyle.Information, "Erreur")
            End Try

        Else
            Me.Button2.Enabled = True
            ' The update menu item on the Accueil form is enabled again together with this form's
            ' button.
            Accueil.VérifierNouvelleVersionToolStripMenuItem.Enabled = True
            MsgBox("Fichier inexistant ou altéré." & vbCrLf & "Essayez à nouveau.", MsgBoxStyle.Information, "Impossible de lire le fichier")
        End If
    End Sub


    Private Sub clientWeb_DownloadProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs) Handles clientWeb.DownloadProgressChanged
        LabelPourcent.Text = e.ProgressPercentage & "%"
        ' ProgressPercentage runs from 0 to 100, which suits a progress bar left at its default
        ' range of 0 to 100.
        ProgressBar1.Value = e.ProgressPercentage

    End Sub


    Private Sub Button3_Click(sender As Object, e As EventArgs)

    End Sub


End Class
