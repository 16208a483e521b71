' Holds part of the main window's code: operating-system and bitness probes, trimming of typed
' combo-box values, a one-time rename of the demo collection, the choice of spreadsheet target
' before the export options dialog opens, saving of grid column widths, and online checks. Most
' export handlers first ask ControlEvalTropdeFiches whether to stop, then set TABLEUR_IMP before
' showing Options_Excel. The version checks download a text file from a primary host. They try a
' mirror only when that download throws, then compare the result with VERSION_COURANTE through
' ConvertNumerique. NouvelleVersionDisponible does this on the calling thread, while
' Verif_VersionDisponible_asynchrone runs Nouvelle_version_dispo on a new thread and posts the
' status-bar change back to the form's thread.
Imports System.Data.OleDb
Imports System.IO
Imports System.Data.Common
Imports System.Threading
Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Net
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading.Thread


Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True after the connectors download has been attempted while online, so
    ''' Test_BlocageConnecteurs fetches at most once per form instance; it stays False when offline,
    ''' so a later call tries again.
    ''' </summary>
    Public TEST_BLOCAGE_CONN As Boolean
    ''' <summary>
    ''' Spreadsheet target, either "Excel" or "Open"; each handler in this class that opens
    ''' Options_Excel assigns it first.
    ''' </summary>
    Public TABLEUR_IMP As String

    ''' <summary>
    ''' Made visible together with ToolStripNewVersionDispo when the background version check finds
    ''' a newer version.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel


    ''' <summary>
    ''' The tests run in order and a later match overwrites an earlier one, so "Microsoft Windows 10
    ''' Pro" gives "W10". Any name containing the digit 7 gives "Seven" unless a later test also
    ''' matches. An unrecognised name returns "XX", and an exception returns an empty string.
    ''' </summary>
    Public Function getOSPlatForm2() As String
        Dim OSP As String = "XX"
        Try
            Dim platform As String
            platform = My.Computer.Info.OSFullName
            If UCase(platform).Contains("XP") Then OSP = "XP"
            If UCase(platform).Contains("VISTA") Then OSP = "Vista"
            If UCase(platform).Contains("7") Or UCase(platform).Contains("SEVEN") Then OSP = "Seven"
            If UCase(platform).Contains("WINDOWS 8") Then OSP = "W8"
            If UCase(platform).Contains("WINDOWS 10") Then OSP = "W10"
            If UCase(platform).Contains("WINDOWS 11") Then OSP = "W11"
            Return OSP
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Infers a 64-bit system from a SysWOW64 folder beside the system folder: with the system
    ''' folder under C:\Windows, it checks C:\Windows\SysWOW64. It returns "64" or "32" as text, or
    ''' "inconnu" if the path lookup throws.
    ''' </summary>
    Public Function nbdeBits() As String
        Try
            Dim sysroot As String
            sysroot = Environment.GetFolderPath(Environment.SpecialFolder.System)
            Dim sysParent As String
            sysParent = IO.Directory.GetParent(sysroot).ToString
            Dim dirsyswow64 As String
            dirsyswow64 = sysParent & "\SysWOW64"
            If My.Computer.FileSystem.DirectoryExists(dirsyswow64) Then
                Return "64"
            Else
                Return "32"
            End If
        Catch ex As Exception
            Return "inconnu"
        End Try
    End Function


    Private Sub CouleurComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CouleurComboBox.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Each Validated handler below strips leading and trailing spaces from the typed text. The
    ''' comparison guard leaves Text untouched when nothing changes, so no extra TextChanged is
    ''' raised.
    ''' </summary>
    Private Sub MatièreComboBox_Validated(sender As Object, e As EventArgs) Handles MatièreComboBox.Validated
        If MatièreComboBox.Text <> Trim(MatièreComboBox.Text) Then
            MatièreComboBox.Text = Trim(MatièreComboBox.Text)
        End If

    End Sub

    Private Sub ComboBoxCategorie_Validated(sender As Object, e As EventArgs) Handles ComboBoxCategorie.Validated
        If ComboBoxCategorie.Text <> Trim(ComboBoxCategorie.Text) Then
            ComboBoxCategorie.Text = Trim(ComboBoxCategorie.Text)
        End If
    End Sub

    Private Sub PaysComboBox_Validated(sender As Object, e As EventArgs) Handles PaysComboBox.Validated
        If PaysComboBox.Text <> Trim(PaysComboBox.Text) Then
            PaysComboBox.Text = Trim(PaysComboBox.Text)
        End If
    End Sub

    Private Sub CouleurComboBox_Validated(sender As Object, e As EventArgs) Handles CouleurComboBox.Validated
        If CouleurComboBox.Text <> Trim(CouleurComboBox.Text) Then
            CouleurComboBox.Text = Trim(CouleurComboBox.Text)
        End If
    End Sub

    Private Sub DevisesComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DevisesComboBox.SelectedIndexChanged

    End Sub

    Private Sub DevisesComboBox_Validated(sender As Object, e As EventArgs) Handles DevisesComboBox.Validated
        If DevisesComboBox.Text <> Trim(DevisesComboBox.Text) Then
            DevisesComboBox.Text = Trim(DevisesComboBox.Text)
        End If
    End Sub

#Disable Warning BC42349 ' La déclaration de propriété
    ''' <summary>
    ''' Runs only while the current collection is the demo one. Errors are swallowed, so a failure
    ''' leaves the name unchanged without any message.
    ''' </summary>
    Public Sub Renommer_Collec_Demo()
        'modification de la BDD
        Try
            If NOM_COLLEC_COURANTE = "films demo" Then
                'modif BDD
                Dim ancien_nom As String = "films demo"
                Dim nouveau_nom As String = "Mes Films"
                ' A non-empty MaxSeq result for the target name stops the rename before either
                ' table is modified.
                If SequenceTableAdapter.MaxSeq(nouveau_nom).ToString <> "" Then
                    Exit Sub
                End If
                ' The sequence table and the collection rows are both renamed, then the new name
                ' is saved in the registry under the NCC value, so the next launch reopens it.
                ' AfficherTout then refreshes the display.
                Me.SequenceTableAdapter.RenommerSequence(nouveau_nom, "", ancien_nom)
                Me.MonnaieTableAdapter.RenommerCollection(nouveau_nom, ancien_nom)
                MonnaieTableAdapter.Dispose()
                NOM_COLLEC_COURANTE = nouveau_nom
                SaveSetting("Ulong", "ListItem", "NCC", nouveau_nom)
                AfficherTout(True)
            End If
        Catch ex As Exception
        End Try
    End Sub
#Enable Warning BC42349 ' La déclaration de propriété

    Private Sub PictureSite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureSite.Click
        LancerPageWeb3("https://www.logiciels-demo.example")
    End Sub

    Private Sub ExporterVersOpenOfficeCalcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Export_OpenOffice()
    End Sub

    ''' <summary>
    ''' Forces the en-US culture for the probe, and restores fr-FR on both the early exit and the
    ''' normal exit.
    ''' </summary>
    Private Sub ExportExcelOffice()
        Dim excel_ok As Boolean = False
        Dim oo_ok As Boolean = False
        Dim xlApp As Excel.Application
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("en-US")

        Try
            ' Creating the Excel automation object is attempted twice before the OpenOffice
            ' service manager is tried through COM.
            xlApp = New Excel.ApplicationClass
            excel_ok = True
        Catch ex As Exception
            Try
                xlApp = New Excel.ApplicationClass
                excel_ok = True
            Catch ex2 As Exception

                Try
                    ' Charge OOo startcenter
                    Dim srvMngr As Object
                    srvMngr = CreateObject("com.sun.star.ServiceManager")
                    Dim oDesktop As Object
                    oDesktop = srvMngr.createInstance("com.sun.star.frame.Desktop")
                    oo_ok = True
                Catch ex3 As Exception
                    ' No spreadsheet application could be started, so the culture is restored
                    ' before the message and the dialog is not opened.
                    System.Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("fr-FR")
                    MsgBox("Cette fonction nécessite excel ou OpenOffice Calc.")
                    Exit Sub
                End Try
            End Try
        End Try
        If excel_ok Then
            ' The Excel started only as a probe is closed again.
            xlApp.Quit()
            TABLEUR_IMP = "Excel"
            Options_Excel.ShowDialog()
        Else
            ' The OpenOffice desktop instance is only used to prove the suite is available, and it
            ' is not kept.
            If oo_ok Then
                TABLEUR_IMP = "Open"
                Options_Excel.ShowDialog()
            End If

        End If
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("fr-FR")
    End Sub

    ''' <summary>
    ''' A saved TEXP preference of "E" or "O" skips the probe and opens the dialog directly; any
    ''' other value, including an unset one, runs ExportExcelOffice.
    ''' </summary>
    Private Sub ToolStripSplitButton1_ButtonClick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripSplitButton1.ButtonClick
        If ControlEvalTropdeFiches() = True Then
            Exit Sub
        End If

        Dim opt As String = GetSetting("Ulong", "ListItem", "TEXP", "")
        Select Case opt
            Case "E"
                TABLEUR_IMP = "Excel"
                Options_Excel.ShowDialog()
            Case "O"
                TABLEUR_IMP = "Open"
                Options_Excel.ShowDialog()
            Case Else
                ExportExcelOffice()
        End Select

    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        If ControlEvalTropdeFiches() = True Then
            Exit Sub
        End If

        TABLEUR_IMP = "Excel"
        Options_Excel.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        If ControlEvalTropdeFiches() = True Then
            Exit Sub
        End If

        TABLEUR_IMP = "Open"
        Options_Excel.ShowDialog()
    End Sub

    ''' <summary>
    ''' The condition checks AversPictureBox, not the clicked PictureBox1, so the jacket dialog
    ''' opens only when a cover image is loaded.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If AversPictureBox.Image Is Nothing = False Then
            ImageJaquette.ShowDialog()
        End If
    End Sub


    Private Sub ExporterVersExcelToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExporterVersExcelToolStripMenuItem1.Click
        If ControlEvalTropdeFiches() = True Then
            Exit Sub
        End If

        TABLEUR_IMP = "Excel"
        Options_Excel.ShowDialog()
    End Sub


    ''' <summary>
    ''' Widths are saved only while DRAG_COLONNE is True, so layout changes made by code are not
    ''' stored. Each column gets its own key, "LAR-" plus the column name. Str puts a leading space
    ''' before positive numbers, so a width of 120 is stored as " 120".
    ''' </summary>
    Private Sub MonnaieDataGridView_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles MonnaieDataGridView.ColumnWidthChanged
        If DRAG_COLONNE = True Then
            Dim nomcol As String
            Dim larg As Integer
            nomcol = MonnaieDataGridView.Columns(e.Column.Index).Name
            larg = MonnaieDataGridView.Columns(e.Column.Index).Width
            SaveSetting("Ulong", "ListItem", "LAR-" & nomcol, Str(larg))
        End If
    End Sub

    Private Sub ExporterVersOpenOfficeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExporterVersOpenOfficeToolStripMenuItem.Click
        If ControlEvalTropdeFiches() = True Then
            Exit Sub
        End If

        TABLEUR_IMP = "Open"
        Options_Excel.ShowDialog()
    End Sub

    Public Sub Test_BlocageConnecteurs()
        ' The security protocol setting is process-wide, so it also affects every later WebClient
        ' call in the program.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        If TEST_BLOCAGE_CONN = False Then
            If IsConnectedToInternet() = True Then
                Dim monWC As WebClient
                Dim URL As String
                Dim texteTelecharge As String
                monWC = New WebClient
                Try
                    URL = "https://www.logiciels-demo.example/lanc/videotheque/connecteurs.txt"
                    monWC.Headers.Add("User-Agent", "Videotheque")
                    texteTelecharge = monWC.DownloadString(URL)
                    ' A failed or empty download keeps the existing CHAINE_CONNECTEUR. The flag is
                    ' set either way once online.
                    If texteTelecharge <> "" Then
                        CHAINE_CONNECTEUR = texteTelecharge
                    End If
                Catch ex As Exception
                End Try
                TEST_BLOCAGE_CONN = True
            End If
        End If


    End Sub

    Private Sub VérifierNouvelleVersionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VérifierNouvelleVersionToolStripMenuItem.Click


        ' Both branches give the user feedback. The download runs synchronously on the form's
        ' thread, so the window waits for it.
        If IsConnectedToInternet() = False Then
            MsgBox("Veuillez vous connecter à Internet", MsgBoxStyle.Information, "Pas de connexion")
        Else
            If NouvelleVersionDisponible() = False Then
                MessageBox.Show("Votre logiciel est à jour.     ", "Pas de nouvelle version disponible", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2, CType(0, MessageBoxOptions), False)
                Exit Sub
            End If
            Dim reponse As String
            ' MessageBoxDefaultButton.Button2 makes "No" the default answer, so pressing Enter
            ' declines the download.
            reponse = MessageBox.Show("Une version plus récente du logiciel est disponible." & vbNewLine & "Voulez-vous la télécharger maintenant ?", "Télécharger la dernière version", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2, CType(0, MessageBoxOptions), False)
            If reponse = vbYes Then
                MiseAjour.ShowDialog()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns False when offline, or when the version read is empty: an empty string converts to
    ''' 0, which is not greater than a positive current version.
    ''' </summary>
    Public Function NouvelleVersionDisponible() As Boolean
        NouvelleVersionDisponible = False
        If IsConnectedToInternet() = False Then
            Exit Function
        End If

        Dim lastversionstr As String
        lastversionstr = LireDerniereVersion()
        ' As Nouvelle_version_dispo does: MiseAjour shows the version read here.
        If lastversionstr <> "" Then NEW_VERSION = lastversionstr

        Dim derniereVersion As Single = 0.0
        Dim versionActuelle As Single = 0.0
        ' Both strings go through ConvertNumerique, so "2.10" and "2,10" compare the same way.
        derniereVersion = ConvertNumerique(lastversionstr)
        versionActuelle = ConvertNumerique(VERSION_COURANTE)
        If derniereVersion > versionActuelle Then
            NouvelleVersionDisponible = True
        End If

    End Function

    ''' <summary>
    ''' Must be called from the form's thread. The field is assigned before Start, so the new thread
    ''' always finds the context already captured.
    ''' </summary>
    Public Sub Verif_VersionDisponible_asynchrone()
        If IsConnectedToInternet() = False Then
            Exit Sub
        End If
        Try
            Dim trd As System.Threading.Thread

            FilDeLaFenetre = SynchronizationContext.Current
            trd = New System.Threading.Thread(AddressOf Nouvelle_version_dispo)
            trd.Start()
        Catch ex As Exception
        End Try
    End Sub
    ' The form's thread, where Nouvelle_version_dispo has the status labels shown.
    Private FilDeLaFenetre As SynchronizationContext
    ''' <summary>
    ''' This runs on the thread started by Verif_VersionDisponible_asynchrone, not on the form's
    ''' thread.
    ''' </summary>
    Public Sub Nouvelle_version_dispo()
        ' Follows the same download logic as LireDerniereVersion but does not call it. NEW_VERSION
        ' is written from this worker thread.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim erreur As Boolean = False
        Dim URL As String
        Dim texteTelecharge As String = ""
        Dim monWC As WebClient
        monWC = New WebClient
        Try
            URL = "https://www.logiciels-demo.example/lanc/videotheque/version.txt"
            monWC.Headers.Add("User-Agent", "Videotheque")
            texteTelecharge = monWC.DownloadString(URL)
        Catch ex As Exception
            erreur = True
        End Try
        ' The mirror is tried only when the first download throws. An empty answer from the
        ' primary host is not retried.
        If erreur = True Then
            Try
                URL = "https://miroir.logiciels-demo.example/lanc/videotheque/version.txt"
                monWC.Headers.Add("User-Agent", "Videotheque")
                texteTelecharge = monWC.DownloadString(URL)
            Catch ex As Exception
            End Try
        End If
        Dim newversion As String = ""
        If texteTelecharge <> "" Then
            newversion = texteTelecharge
            NEW_VERSION = texteTelecharge
        End If
        Dim lastversion As Single = 0.0
        Dim versionActuelle As Single = 0.0
        lastversion = ConvertNumerique(newversion)
        versionActuelle = ConvertNumerique(VERSION_COURANTE)

        ' Controls must not be touched from this thread, so the visibility change is posted to the
        ' form's thread. Nothing is posted when there is no newer version.
        If lastversion > versionActuelle Then
            FilDeLaFenetre.Post(Sub()
                                    ToolStripNewVersionDispo.Visible = True
                                    ToolStripStatusLabel1.Visible = True
                                End Sub, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Treats "." and "," as the same decimal separator and rebuilds the value from its integer and
    ''' fractional digits. For example, "1.25" becomes "1,25", splits at position 2 into "1" and
    ''' "25", and gives 1 + 25/100 = 1.25. Likewise "2.10" gives 2.1, which is smaller than "2.5" at
    ''' 2.5. Input without a separator goes straight to Val, and empty input gives 0.
    ''' </summary>
    Public Function ConvertNumerique(ByVal st As String) As Single
        Dim vers As Single = 0.0
        Try
            st = Trim(st)
            st = st.Replace(".", ",")
            If st.Contains(",") = False Then
                vers = Val(st)
            Else
                Dim pos As Integer = InStr(st, ",")
                Dim partieEntiere As String = Mid(st, 1, pos - 1)
                Dim partieDecimale As String = Mid(st, pos + 1, st.Length)
                vers = Val(partieEntiere)
                ' A fractional part that cannot be compared as a number lands in the catch, which
                ' keeps the integer part already stored in vers.
                If partieDecimale > 0 Then
                    vers = Val(partieEntiere) + (Val(partieDecimale) / (Math.Pow(10, partieDecimale.Length)))
                End If

            End If

        Catch ex As Exception
        End Try
        Return vers
    End Function

    ''' <summary>
    ''' Returns the raw downloaded text without trimming; ConvertNumerique trims it later. Returns
    ''' an empty string when both hosts fail or answer with empty text.
    ''' </summary>
    Public Function LireDerniereVersion() As String
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim versiontrouvee As String = ""
        Dim erreur As Boolean = False
        Dim URL As String
        Dim texteTelecharge As String
        Dim monWC As WebClient
        monWC = New WebClient
        Try
            URL = "https://www.logiciels-demo.example/lanc/videotheque/version.txt"
            monWC.Headers.Add("User-Agent", "Videotheque")
            texteTelecharge = monWC.DownloadString(URL)
            If texteTelecharge <> "" Then
                versiontrouvee = texteTelecharge
            End If
        Catch ex As Exception
            erreur = True
        End Try
        If erreur = True Then
            Try
                monWC.Headers.Add("User-Agent", "Videotheque")
                URL = "https://miroir.logiciels-demo.example/lanc/videotheque/version.txt"
                texteTelecharge = monWC.DownloadString(URL)
                If texteTelecharge <> "" Then
                    versiontrouvee = texteTelecharge
                End If
            Catch ex As Exception
            End Try
        End If
        Return versiontrouvee
    End Function

    ''' <summary>
    ''' Clicking the status label runs a fresh synchronous check, so the prompt appears only if the
    ''' server still reports a newer version at that moment.
    ''' </summary>
    Private Sub ToolStripNewVersionDispo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripNewVersionDispo.Click
        If NouvelleVersionDisponible() = True Then
            Dim reponse As String
            reponse = MessageBox.Show("Une version plus récente du logiciel est disponible." & vbNewLine & "Voulez-vous la télécharger maintenant ?", "Télécharger la dernière version", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2, CType(0, MessageBoxOptions), False)
            If reponse = vbYes Then
                MiseAjour.ShowDialog()
            End If
        End If
    End Sub


End Class
