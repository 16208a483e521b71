Imports System.IO

Public Class Sauvegarde

    'Lance l'exécutable pour le redémarrage ; les tests le remplacent pour ne pas démarrer un second programme.
    Friend Shared Demarrer As Func(Of String, Process) = AddressOf Process.Start

    Private ReadOnly DossierSauvegardes As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Films\Sauvegardes"

    'Le fichier de la base : la Data Source de la chaîne de connexion d'Accueil.
    Private Function BaseCourante() As String
        Return Mid(Accueil.CNXSTRING, InStr(Accueil.CNXSTRING, "Data Source=") + Len("Data Source="))
    End Function

    'Redémarre le programme comme Réinitialiser la base de données : l'exécutable est relancé puis Accueil se ferme.
    'Path.Combine : sous Mono, un chemin lancé avec "\" ferait chercher les bibliothèques hors du dossier du programme.
    Friend Shared Sub Redemarrer()
        Demarrer(Path.Combine(My.Application.Info.DirectoryPath, My.Application.Info.AssemblyName & ".exe"))
        Accueil.RESTAURE_EXIT = True
        'Depuis Secours, au démarrage, la fenêtre principale n'est pas encore ouverte : ce programme s'arrête là.
        'Mono : la fenêtre construite mais jamais affichée est libérée avant, sinon son nettoyage fait échouer l'ancien programme.
        If Not Accueil.Visible Then Accueil.Dispose() : End
        'Mono : Accueil fermé pendant la boucle d'une fenêtre modale laisserait le programme ouvert ; il se ferme après elle.
        Accueil.BeginInvoke(New MethodInvoker(AddressOf Accueil.Close))
    End Sub

    Private Sub Sauvegarde_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBoxDossier.Text = DossierSauvegardes
    End Sub

    'La fenêtre est réutilisée : la liste est relue à chaque affichage, l'onglet reste celui choisi par l'appelant.
    Private Sub Sauvegarde_VisibleChanged(sender As Object, e As EventArgs) Handles MyBase.VisibleChanged
        If Not Visible Then Exit Sub
        'Mono : un onglet choisi pendant que la fenêtre est fermée laisse la page précédente visible par-dessus.
        For Each page As Control In TabControl1.TabPages
            page.Visible = page Is TabControl1.SelectedTab
        Next
        ListBoxSauvegardes.Items.Clear()
        If Not Directory.Exists(DossierSauvegardes) Then Exit Sub
        For Each fichier In New DirectoryInfo(DossierSauvegardes).GetFiles("*.mdb").OrderByDescending(Function(f) f.Name)
            ListBoxSauvegardes.Items.Add(fichier.Name)
        Next
    End Sub

    Private Sub ButtonDossier_Click(sender As Object, e As EventArgs) Handles ButtonDossier.Click
        FolderBrowserDialog1.SelectedPath = TextBoxDossier.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then TextBoxDossier.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub ButtonSauvegarder_Click(sender As Object, e As EventArgs) Handles ButtonSauvegarder.Click
        If Accueil.Visible Then Accueil.SaveEnregistrement()
        Dim copie As String = TextBoxDossier.Text & "\DataMoviesDB_" & Format(Now, "yyyy-MM-dd_HH-mm-ss") & ".mdb"
        Try
            My.Computer.FileSystem.CopyFile(BaseCourante(), copie, True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Sauvegarde impossible")
            Exit Sub
        End Try
        MsgBox("La base de données a été sauvegardée dans :" & vbCrLf & copie, MsgBoxStyle.Information, "Sauvegarde effectuée")
        Me.Close()
    End Sub

    Private Sub ButtonRestaurer_Click(sender As Object, e As EventArgs) Handles ButtonRestaurer.Click
        If ListBoxSauvegardes.SelectedItem Is Nothing Then
            MsgBox("Choisissez une sauvegarde dans la liste.", MsgBoxStyle.Information, "Restaurer la base de données")
            Exit Sub
        End If
        Restaurer(DossierSauvegardes & "\" & ListBoxSauvegardes.SelectedItem)
    End Sub

    Private Sub ButtonFichier_Click(sender As Object, e As EventArgs) Handles ButtonFichier.Click
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then Restaurer(OpenFileDialog1.FileName)
    End Sub

    Private Sub Restaurer(fichier As String)
        If MsgBox("Les données actuelles vont être remplacées par celles de la sauvegarde :" & vbCrLf & fichier & vbCrLf & vbCrLf & "Voulez-vous continuer ? (le logiciel va redémarrer)", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, "Confirmation de restauration") <> MsgBoxResult.Yes Then Exit Sub
        Try
            My.Computer.FileSystem.CopyFile(fichier, BaseCourante(), True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Restauration impossible")
            Exit Sub
        End Try
        MsgBox("La base de données a été restaurée avec succès, l'application va redémarrer.", MsgBoxStyle.Information, "Restauration effectuée")
        Me.Close()
        Redemarrer()
    End Sub

End Class
