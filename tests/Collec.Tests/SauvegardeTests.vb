Imports System.Windows.Forms
Imports Collec

' Backup, restore, rescue at start and the "please wait" window, through Accueil's menus.
Public Class SauvegardeTests

    ''' <summary>
    ''' Queues a handler for the next Sauvegarde dialog. avant runs first, to inspect the dialog or
    ''' pick a backup; a Nothing value is skipped by ?.Invoke. The button click is then posted so it
    ''' runs inside the modal loop.
    ''' </summary>
    Private Shared Sub Cliquer(bouton As Func(Of Sauvegarde, Button), Optional avant As Action(Of Sauvegarde) = Nothing)
        Appli.Reponses.Enqueue(Sub(frm)
                                   Dim s = CType(frm, Sauvegarde)
                                   avant?.Invoke(s)
                                   frm.BeginInvoke(Sub() bouton(s).PerformClick())
                               End Sub)
    End Sub

    ' The pages the user sees: the one of the tab the menu selected.
    Private Shared Function PageVisible(s As Sauvegarde) As String
        ' Only the selected TabPage reports Visible, so this yields the one title the menu
        ' selected, for example "Sauvegarder".
        Return String.Join(",", s.TabControl1.TabPages.Cast(Of TabPage).Where(Function(p) p.Visible).Select(Function(p) p.Text))
    End Function

    <Fact>
    Public Sub UneSauvegardeRestaureeRameneSesFichesEtRedemarreLeProgramme()
        Dim lance As String = Nothing
        Dim pages As New List(Of String)
        ' The restart is replaced by a function that only records the executable path. Finally
        ' puts Process.Start back even if an assertion fails.
        Sauvegarde.Demarrer = Function(exe)
                                  lance = exe
                                  Return Nothing
                              End Function
        Try
            Appli.Lancer(Sub(f)
                             AccueilTests.Saisir(f, "Alien")
                             Cliquer(Function(s) s.ButtonSauvegarder, Sub(s) pages.Add(PageVisible(s)))
                             f.SQLQueryToolStripMenuItem.PerformClick()
                             ' Single() also asserts that exactly one backup file was written
                             ' under Films\Sauvegardes.
                             Dim copie = Directory.GetFiles(Path.Combine(Appli.Donnees, "Films", "Sauvegardes")).Single()
                             Assert.Contains("Sauvegarde effectuée|La base de données a été sauvegardée dans :" & vbCrLf, Appli.Messages.Last())
                             Dim t As New Collec.MonnaieDBDataSet.MonnaieDataTable()
                             Dim a As New Collec.MonnaieDBDataSetTableAdapters.MonnaieTableAdapter()
                             ' The copy is read through its own Jet connection, filtered on the
                             ' current collection. It holds Alien only.
                             a.Connection.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & copie
                             a.FillByCOLLECTYPE(t, f.NOM_COLLEC_COURANTE)
                             Assert.Equal({"Alien"}, t.Rows.Cast(Of DataRow).Select(Function(r) r("Particularite")))

                             ' Brazil is added after the backup, so a restore must drop it.
                             AccueilTests.Saisir(f, "Brazil")
                             ' The harness answers a form shown again once it has seen it closed.
                             Appli.Attendre()
                             ' Refused at the confirmation, then accepted.
                             Dim choisir = Sub(s As Sauvegarde)
                                               pages.Add(PageVisible(s))
                                               s.ListBoxSauvegardes.SelectedIndex = 0
                                           End Sub
                             Cliquer(Function(s) s.ButtonRestaurer, choisir)
                             ' Answers the confirmation No, then closes the Sauvegarde dialog
                             ' still open behind it.
                             Appli.Reponses.Enqueue(Sub(m)
                                                        m.DialogResult = DialogResult.No
                                                        Dim s = Application.OpenForms.OfType(Of Sauvegarde).Single()
                                                        s.BeginInvoke(Sub() s.Close())
                                                    End Sub)
                             f.RestaurerLaBaseDeDonnéeToolStripMenuItem.PerformClick()
                             ' A refused restore keeps both records and restarts nothing.
                             Assert.Equal(2, AccueilTests.Lignes(f).Rows.Count)
                             Assert.Null(lance)
                             Appli.Attendre()
                             ' This time the confirmation gets Yes. The restore sets
                             ' RESTAURE_EXIT, disposes the main form and passes Collec.exe to
                             ' Demarrer. The table then holds only the backup's record.
                             Cliquer(Function(s) s.ButtonRestaurer, choisir)
                             Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.Yes))
                             f.RestaurerLaBaseDeDonnéeToolStripMenuItem.PerformClick()
                             Appli.Attendre()
                             Assert.True(f.RESTAURE_EXIT)
                             Assert.True(f.IsDisposed)
                             Assert.EndsWith("Collec.exe", lance)
                             Assert.Equal({"Alien"}, AccueilTests.Lignes(f).Rows.Cast(Of DataRow).Select(Function(r) r("Particularite")))
                         End Sub)
        Finally
            Sauvegarde.Demarrer = AddressOf Process.Start
        End Try
        ' The backup menu opened its dialog once and the restore menu twice, each on its own tab.
        Assert.Equal({"Sauvegarder", "Restaurer", "Restaurer"}, pages)
        Assert.Equal("Restauration effectuée|La base de données a été restaurée avec succès, l'application va redémarrer.", Appli.Messages.Last())
    End Sub

    <Fact>
    Public Sub UneBaseIlliblePresenteSecoursUneFoisEtLeProgrammeSOuvre()
        Appli.Lancer(Sub(f)
                         Assert.True(f.Visible)
                         ' The unreadable base brings up Secours exactly once, and the main form
                         ' still opens once Continuer is clicked.
                         Assert.Equal(1, Appli.Messages.Where(Function(m) m = "Secours").Count())
                     End Sub,
                     Sub()
                         ' The second lambda runs before the program starts. Answers are queued in
                         ' display order: OK for the first message box, then Continuer on Secours.
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.OK))
                         Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(Sub() CType(frm, Secours).ButtonContinuer.PerformClick()))
                         Directory.CreateDirectory(Path.GetDirectoryName(Appli.CheminBase))
                         ' Plain text at the database path makes the base unreadable at start.
                         File.WriteAllText(Appli.CheminBase, "ceci n'est pas une base de données")
                     End Sub)
    End Sub

    ''' <summary>
    ''' Xlib's XSetInputFocus. Below, RevertTo is 0 and the time IntPtr.Zero, Xlib's CurrentTime.
    ''' </summary>
    Private Declare Function XSetInputFocus Lib "libX11" (affichage As IntPtr, fenetre As IntPtr, retour As Integer, temps As IntPtr) As Integer

    ' A desktop gives the keyboard to the dialog shown; Mono then takes it for the active form.
    Private Shared Sub DonnerLeFocus(f As Form)
        ' The display connection comes from the private static DisplayHandle field of Mono's
        ' XplatUIX11 driver, read through reflection.
        Dim x11 = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        XSetInputFocus(CType(x11.GetField("DisplayHandle", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing), IntPtr), f.Handle, 0, IntPtr.Zero)
    End Sub

    ' Secours is modal and active: the window shown by its repair still closes before the repair's message.
    <Fact>
    Public Sub LaReparationDepuisSecoursFermeLaFenetreDAttente()
        ' Starts True, so the final check fails if the message handler never runs.
        Dim attenteOuverte As Boolean = True
        Appli.Lancer(Sub(f) Assert.False(attenteOuverte),
                     Sub()
                         Appli.Reponses.Enqueue(Appli.Repondre(DialogResult.OK))
                         Appli.Reponses.Enqueue(Sub(frm)
                                                    DonnerLeFocus(frm)
                                                    frm.BeginInvoke(Sub() CType(frm, Secours).ButtonReparer.PerformClick())
                                                End Sub)
                         ' When the repair's message shows, records whether any ReparationEnCours
                         ' is still open, answers OK, and continues from Secours.
                         Appli.Reponses.Enqueue(Sub(m)
                                                    attenteOuverte = Application.OpenForms.OfType(Of ReparationEnCours).Any()
                                                    m.DialogResult = DialogResult.OK
                                                    Dim s = Application.OpenForms.OfType(Of Secours).Single()
                                                    s.BeginInvoke(Sub() s.ButtonContinuer.PerformClick())
                                                End Sub)
                         Directory.CreateDirectory(Path.GetDirectoryName(Appli.CheminBase))
                         File.WriteAllText(Appli.CheminBase, "ceci n'est pas une base de données")
                     End Sub)
        ' Repairing a text file fails, and the program still opens afterwards.
        Assert.Contains(Appli.Messages, Function(m) m.StartsWith("Réparation impossible|"))
    End Sub

    <Fact>
    Public Sub LeCompactageMontreEtFermeLaFenetreDAttente()
        Appli.Lancer(Sub(f)
                         ' The default instance in My.Forms is the one compaction shows. The
                         ' handler captures its label text at the moment it becomes visible.
                         Dim attente = Collec.My.MyProject.Forms.ReparationEnCours
                         Dim vu As String = Nothing
                         AddHandler attente.VisibleChanged, Sub() If attente.Visible Then vu = attente.Label1.Text
                         f.CompacterLaBaseDeDonnéesToolStripMenuItem.PerformClick()
                         Assert.Equal("Compactage en cours", vu)
                         ' IsDisposed shows the window was closed, not merely hidden.
                         Assert.True(attente.IsDisposed)
                         Assert.Contains("Collec|Base de données compactée avec succès", Appli.Messages)
                     End Sub)
    End Sub
End Class
