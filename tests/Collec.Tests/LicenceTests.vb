Imports System.Windows.Forms
Imports Collec

' Commander, Déverrouillage and A propos, through Accueil's menus. No key is made: a code typed is
' always a wrong one, and the program stays in evaluation mode.
Public Class LicenceTests

    <Fact>
    Public Sub LeBoutonCommanderOuvreLaPageDeCommandeDansLeNavigateur()
        ' Mono's Process.Start(url) finds no opener here: LancerPageWeb3 then starts "chrome".
        Dim dossier = Path.Combine(Appli.Racine, "chrome")
        Dim trace = Path.Combine(dossier, "pages")
        Directory.CreateDirectory(dossier)
        ' Deleting a file that does not exist raises no error. This empties the trace left by an
        ' earlier run.
        File.Delete(trace)
        File.WriteAllText(Path.Combine(dossier, "chrome"), "#!/bin/sh" & vbLf & "echo ""$@"" >> """ & trace & """" & vbLf)
        ' The script must be executable to be started by name.
        Process.Start("chmod", "+x """ & Path.Combine(dossier, "chrome") & """").WaitForExit()
        Dim chemin = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dossier & ":" & chemin)
        Try
            Appli.Lancer(Sub(f)
                             Appli.Reponses.Enqueue(Sub(frm) frm.BeginInvoke(Sub()
                                                                                 CType(frm, Commander).ButtonCommander.PerformClick()
                                                                                 frm.Close()
                                                                             End Sub))
                             f.ToolStripMenuItem5.PerformClick()
                             Assert.Contains("Commander", Appli.Messages)
                         End Sub)
        Finally
            Environment.SetEnvironmentVariable("PATH", chemin)
        End Try
        ' The script was started once, with the order page's address as its only argument.
        Assert.Equal("https://www.videotheque-logiciel.example/commander.html", File.ReadAllText(trace).Trim())
    End Sub

    <Fact>
    Public Sub UnCodeSaisiEstRangePourLeDemarrageSuivantQuiResteEnEvaluation()
        Appli.Lancer(Sub(f)
                         Appli.Reponses.Enqueue(Sub(frm)
                                                    Dim d = CType(frm, deve)
                                                    ' The code is typed at once. Only the click on
                                                    ' Valider waits for the dialog's message loop.
                                                    d.TextBoxCode.Text = "12345-678"
                                                    d.BeginInvoke(Sub() d.ButtonValider.PerformClick())
                                                End Sub)
                         f.DéverrouillageToolStripMenuItem.PerformClick()
                         ' The messages come in order: the new-collection dialog at start, the
                         ' unlock dialog, then a message box recorded as title and text joined by
                         ' "|".
                         Assert.Equal({"NouvelleCollection", "deve", "Déverrouillage|Le code d'activation sera vérifié au prochain démarrage du logiciel."}, Appli.Messages)
                         Assert.Equal("12345-678", f.AR)
                         Assert.Equal(f.AC, CStr(Math.Abs(Int(Math.Cos(CDbl(GetSetting("Ulong", "ListItem", "PON"))) * 1000000000)) + 4138003975))
                         Dim fichier = Path.Combine(Appli.Racine, "config", "System", "mxdes.te")
                         Dim code As String = ""
                         ' The file is opened in random mode with 15-byte records. Record 4 must
                         ' hold the typed code.
                         FileOpen(1, fichier, OpenMode.Random, , , 15)
                         FileGet(1, code, 4)
                         FileClose(1)
                         Assert.Equal("12345-678", code)
                     End Sub)
        ' nettoyer:=False keeps the stored code and settings for a second start. That start still
        ' shows the evaluation limit and keeps the unlock menu enabled.
        Appli.Lancer(Sub(f)
                         Assert.EndsWith("Version d'évaluation limitée à 35 fiches", f.Text)
                         Assert.Equal(1, f.STATUTLICENCE)
                         Assert.Equal("0", f.ComboBoxCategorie.Tag)
                         Assert.True(f.DéverrouillageToolStripMenuItem.Enabled)
                     End Sub, nettoyer:=False)
    End Sub

    <Fact>
    Public Sub AProposMontreLeTitreEtLaVersion()
        Appli.Lancer(Sub(f)
                         Dim textes As String() = Nothing
                         Appli.Reponses.Enqueue(Sub(frm)
                                                    textes = {CType(frm, AboutBox).LabelTitre.Text, CType(frm, AboutBox).LabelVersion.Text}
                                                    frm.Close()
                                                End Sub)
                         f.ÀproposdeToolStripMenuItem.PerformClick()
                         ' The about box repeats the main window's title and shows the version
                         ' label.
                         Assert.Equal({f.Text, "Version 4.20"}, textes)
                         ' The loading window readied the browser control and closed itself at the start.
                         Assert.Empty(Application.OpenForms.OfType(Of Form_chargement_Webview2)())
                     End Sub)
    End Sub
End Class
