''' <summary>
''' Offers three remedies for a damaged database: restoring a backup from Sauvegarde's restore tab,
''' repairing it through Accueil's compaction and cleanups, or starting again from the template
''' file. Each remedy that succeeds ends in Sauvegarde.Redemarrer. The shadowed ShowDialog shows the
''' window at most once per run.
''' </summary>
Public Class Secours

    'Vrai dès que l'utilisateur a choisi de continuer : Secours ne se montre plus de ce démarrage.
    Private Continuer As Boolean

    'Chaque remède qui réussit redémarre le programme : quand la fenêtre se ferme, l'utilisateur a choisi de continuer.
    Public Shadows Function ShowDialog() As DialogResult
        ' After the first showing, any later call during the same run returns Cancel without
        ' opening the window.
        If Continuer Then Return DialogResult.Cancel
        ShowDialog = MyBase.ShowDialog()
        ' Set only once the modal loop returns, whichever way the window was closed.
        Continuer = True
    End Function

    Private Sub ButtonRestaurer_Click(sender As Object, e As EventArgs) Handles ButtonRestaurer.Click
        ' SelectTab(1) is the second page, counted from zero. It is chosen before ShowDialog, and
        ' Sauvegarde's VisibleChanged keeps it. A successful restore there restarts the program
        ' itself.
        Sauvegarde.TabControl1.SelectTab(1)
        Sauvegarde.ShowDialog()
    End Sub

    Private Sub ButtonReparer_Click(sender As Object, e As EventArgs) Handles ButtonReparer.Click
        ' Only the two cleanups sit inside the Try. If either throws, the message is shown and no
        ' restart happens.
        Accueil.Compacter_la_Base(True, False)
        Try
            Accueil.Suppression_Lignes_vides()
            Accueil.Suppression_Doublons()
        Catch ex As Exception
            MsgBox("La base de données n'a pas pu être réparée :" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Réparation impossible")
            Exit Sub
        End Try
        MsgBox("La base de données a été réparée, l'application va redémarrer.", MsgBoxStyle.Information, "Réparation effectuée")
        Sauvegarde.Redemarrer()
    End Sub

    Private Sub ButtonVider_Click(sender As Object, e As EventArgs) Handles ButtonVider.Click
        If MsgBox("Toutes les vidéothèques et leurs fiches seront définitivement supprimées." & vbCrLf & "Voulez-vous repartir d'une base de données vide ?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, "Confirmation de suppression") <> MsgBoxResult.Yes Then Exit Sub
        Try
            ' The template beside the executable overwrites the data file in local application
            ' data. If the copy fails, the setting below is left unchanged and there is no
            ' restart.
            My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\TemplateDataMoviesDB.mdb", Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\Films\Data\DataMoviesDB.mdb", True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Réinitialisation impossible")
            Exit Sub
        End Try
        ' The NCC setting is reset to "Mes Films" before the restart.
        SaveSetting("Ulong", "ListItem", "NCC", "Mes Films")
        MsgBox("La base de données a été réinitialisée avec succès, l'application va redémarrer.", MsgBoxStyle.Information, "Réinitialisation effectuée")
        Sauvegarde.Redemarrer()
    End Sub

End Class
