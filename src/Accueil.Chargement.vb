' Startup code for the Accueil form and two display helpers. Accueil_Load runs in this order: it
' forces TLS 1.2, sizes and centres the window from RX, RY and the saved WST state, and creates or
' seeds the per-user folders. It then compares a key stored in a random-access file with a number
' derived from the registry value PON, picking pro mode (STATUTLICENCE 3, Tag "1") or standard
' mode (STATUTLICENCE 1, Tag "0"). In standard mode on first run it also seeds PON and several
' other registry values. LibellePersonnalise copies the user's custom field names, or French
' defaults, onto the labels and grid headers, and affichage_images colours, sizes, centres and
' frames the cover picture.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Diagnostics.Process
Imports System.Math
Imports System.IO
Imports System.Net
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports Microsoft.Web.WebView2.Core
Imports System.Net.Http
Imports Imazen.WebP
Imports System.Runtime.InteropServices

Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents EpoqueLabel As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Appréciation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nationalite As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Scenariste As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Recompense As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Particularité As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DateAcquisition As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Aacheter As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CommPerso As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Set True at the end of Accueil_Load, just before the numeric column widths are adjusted.
    ''' </summary>
    Public DRAG_COLONNE As Boolean
    ''' <summary>
    ''' Set True only when RX is under 900, at the same time as TextBoxCollecCourante is pushed
    ''' off-screen.
    ''' </summary>
    Public CACHERLABELJOURSPRET As Boolean
    ''' <summary>
    ''' Holds the saved WST registry value, which is applied as a FormWindowState, so the default
    ''' "2" means Maximized, 0 Normal and 1 Minimized.
    ''' </summary>
    Public WINDOWS_STATE As Integer


    Private Sub Accueil_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Assignment replaces the whole protocol set for the process rather than adding TLS 1.2 to
        ' it.
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        ' Moved far off the visible area, so the group box is hidden while its Visible property
        ' stays unchanged.
        GroupBox1.Location = New Point(-300, -300)

        WINDOWS_STATE = Val(GetSetting("Ulong", "ListItem", "WST", "2"))

        Dim LargeurEcran As Integer = Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
        Dim HauteurEcran As Integer = Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height

        If RX < 900 Then

            ' Pushed off-screen rather than hidden.
            TextBoxCollecCourante.Left = -600
            CACHERLABELJOURSPRET = True

        End If

        If RX < 800 Or RY < 590 Then
            MsgBox("Votre résolution d'écran est de " & RX & "*" & RY & vbCrLf & "Pour une bonne utilisation du logiciel il est conseillé d'utiliser une résolution d'au moins 900 x 600 en taille de police normale (96 ppp).")
        End If

        ' Both values must be at or below 1024 × 768 for the form to be forced to fill the working
        ' area; otherwise the saved state and centring apply.
        If RX <= 1024 And RY <= 768 Then
            Me.WindowState = FormWindowState.Maximized
            Me.Width = LargeurEcran
            Me.Height = HauteurEcran
            Me.Location = New Point(0, 0)
        Else

            Me.WindowState = WINDOWS_STATE

            ' Integer assignment rounds the halved difference, e.g. a working width of 1920 and a
            ' form width of 1000 give Left 460; Left is set before the maximize check and Top
            ' after it.
            Me.Left = (LargeurEcran - Me.Width) / 2

            If Me.Height > HauteurEcran Or Me.Width > LargeurEcran Then
                Me.WindowState = FormWindowState.Maximized
            End If

            Me.Top = (HauteurEcran - Me.Height) / 2

        End If

        Dim Repertoire As String

        Repertoire = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)

        ' Each per-user folder is created or copied only when it is absent, so files changed by
        ' the user are not overwritten on later starts; the three CopyDirectory calls need the
        ' source folders beside the executable.
        If My.Computer.FileSystem.DirectoryExists(Repertoire & "\Films\Sauvegardes") = False Then
            Dim directory As DirectoryInfo = New DirectoryInfo(Repertoire)
            directory.CreateSubdirectory("Films\Sauvegardes")
        End If

        If My.Computer.FileSystem.DirectoryExists(Repertoire & "\Films\Visu") = False Then
            My.Computer.FileSystem.CopyDirectory(My.Application.Info.DirectoryPath & "\Visu", Repertoire & "\Films\Visu", False)
        End If

        If My.Computer.FileSystem.DirectoryExists(Repertoire & "\Films\Affiches") = False Then
            My.Computer.FileSystem.CopyDirectory(My.Application.Info.DirectoryPath & "\Affiches", Repertoire & "\Films\Affiches", False)
        End If


        If My.Computer.FileSystem.DirectoryExists(Repertoire & "\Films\Config") = False Then
            My.Computer.FileSystem.CopyDirectory(My.Application.Info.DirectoryPath & "\Config", Repertoire & "\Films\Config", False)
        End If

        Dim Valeur_Resultat As String = ""
        STATUTLICENCE = 1       'standard
        Dim NomFic As String
        Dim F As Int16
        Dim LeFichier As String
        F = FreeFile()      'lecture de la clé de licence sauvegardée dans appli Systeme.

        Dim Repertoire2 As String
        Repertoire2 = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

        If My.Computer.FileSystem.DirectoryExists(Repertoire2 & "\System") = False Then
            Dim directory As DirectoryInfo = New DirectoryInfo(Repertoire2)
            directory.CreateSubdirectory("System")
        End If

        Dim Repertoire3 As String
        Repertoire3 = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\System"

        NomFic = Repertoire3 & "\mxdes.te"

        ' Opens the file with 15-byte records and reads record 4 as the saved key only if the file
        ' holds data; otherwise Valeur_Resultat stays as initialised.
        FileOpen(F, NomFic, OpenMode.Random, , , 15)

        If Not EOF(F) Then FileGet(F, Valeur_Resultat, 4)


        FileClose(F)

        Dim GP As String
        Dim PRNUIM As Double

        GP = GetSetting("Ulong", "ListItem", "PON", "0")

        ' Expected key derived from the stored PON: the integer parts of its cosine and sine, each
        ' scaled by a million and made non-negative, are summed and offset by a fixed constant; on
        ' first run GP is read before a new PON is saved below, so this check uses the old value.
        PRNUIM = (Abs(Int(Cos(Val(GP)) * 1000000)) + Abs(Int(Sin(Val(GP)) * 1000000))) + 26966666

        If Val(Valeur_Resultat) = PRNUIM Then
            ComboBoxCategorie.Tag = "1"
            Me.Text = PrintSc("zX Pb`émq[èho^ Abfg`ig Or^a[[k` - Tbejchj Al`gfèma")
            DéverrouillageToolStripMenuItem.Enabled = False
            STATUTLICENCE = 3       'licence pro.
            ' When VCOMP is set, the demo collection is renamed once per machine, with the RCD
            ' registry flag recording that it has been done.
            If VCOMP Then
                If GetSetting("Ulong", "ListItem", "RCD", "0") <> "1" Then
                    Renommer_Collec_Demo()
                    SaveSetting("Ulong", "ListItem", "RCD", "1")
                End If
            End If

        Else            'MODE STANDARD
            Dim RRR As String
            ' A missing PON, or one that Val cannot parse, counts as 0 and triggers the one-time
            ' seeding below.
            If Val(GP) = 0 Then       'premier démarrage 


                Dim IRRR As String
                Dim NouveauPON As Double
                ' The machine identifier is the drive serial with spaces and underscores removed;
                ' it is used only when it keeps more than four characters, then the baseboard
                ' serial is tried the same way, and finally a random eight-digit number.
                RRR = GetDriveSerialNumber()

                RRR = Trim(RRR)

                RRR = Supprimer20ADroite(RRR)

                RRR = Replace(RRR, " ", "")

                RRR = Replace(RRR, "_", "")

                If RRR IsNot Nothing AndAlso RRR.Length > 4 Then


                    ' GDZ records which source produced PON: "Di:" plus the drive serial, "Bi:"
                    ' plus the board serial, or "A" for the random fallback.
                    SaveSetting("Ulong", "ListItem", "GDZ", "Di:" & RRR)

                    IRRR = transform(RRR)

                    NouveauPON = Val(IRRR)

                Else

                    Dim CPU As String
                    CPU = GetBaseBoardSerialNumber()
                    CPU = Trim(CPU)

                    CPU = Replace(CPU, " ", "")
                    CPU = Replace(CPU, "_", "")

                    If CPU IsNot Nothing AndAlso CPU.Length > 4 Then

                        SaveSetting("Ulong", "ListItem", "GDZ", "Bi:" & CPU)
                        IRRR = transform(CPU)

                        NouveauPON = Val(IRRR)

                    Else

                        SaveSetting("Ulong", "ListItem", "GDZ", "A")
                        Randomize()

                        NouveauPON = 10000000.0F + Int(Rnd() * (99999999.0F - 10000000.0F))

                    End If

                End If

                SaveSetting("Ulong", "ListItem", "PON", NouveauPON)
                ' Additional random registry values: FVR is a seven-digit number, DZA starts at
                ' 100000000 and GHR at 10000000, each with up to 899998 added.
                SaveSetting("Ulong", "ListItem", "FVR", (1000000.0F + Int(Rnd() * (9999999.0F - 1000000.0F))))

                SaveSetting("Ulong", "ListItem", "DZA", (100000000.0F + Int(Rnd() * 899999.0F)))
                SaveSetting("Ulong", "ListItem", "RDT", (20000000.0F + Int(Rnd() * 899999.0F)))

                SaveSetting("Ulong", "ListItem", "GHR", (10000000.0F + Int(Rnd() * 899999.0F)))

            End If
            STATUTLICENCE = 1       'standard
            Dim Compte_Film As Integer
            Try
                ' Any failure reading the record count is treated as zero records, which selects
                ' the "limited to 35" title.
                Compte_Film = MonnaieTableAdapter.CountDeMonnaie

            Catch EX As Exception

                Compte_Film = 0

            End Try

            ' The title names the 35-record limit only while the collection holds 35 records or
            ' fewer.
            If Compte_Film > 35 Then
                Me.Text = "Ma Vidéothèque Edition Standard - Version d'évaluation"
            Else
                Me.Text = "Ma Vidéothèque Edition Standard - Version d'évaluation limitée à 35 fiches"
            End If

            ComboBoxCategorie.Tag = "0"        'permet de contrôler le nombre d'ajouts autorisés en mode d'évaluation 

        End If


        TsUserConnecte.Text = "        "


        Redimensionner()

        Dim HB As Integer

        ' The buttons take their height from PaysComboBox so they line up with it; widths are 1.1
        ' times that, e.g. a height of 21 gives a width of 23 after rounding.
        HB = PaysComboBox.Height

        Button6.Height = HB
        Button12.Height = HB
        Button9.Height = HB
        Button11.Height = HB
        Button3.Height = HB * 1.0

        Button6.Width = HB * 1.1
        Button12.Width = HB * 1.1
        Button9.Width = HB * 1.1
        Button11.Width = HB * 1.1

        If GetSetting("Ulong", "ListItem", "PREMLANCV2.97", "N") <> "Y" Then    ' Pour renommer le volet comparaison si lancement depuis une version antérieure
            SaveSetting("Ulong", "ListItem", "PREMLANCV2.97", "Y")
        End If

        DRAG_COLONNE = True
        AjusterLargeurColonneNum()  'Largeur variable pour les numériques


    End Sub


    ''' <summary>
    ''' Each customisable field shows the user's text when it is non-empty, otherwise its French
    ''' default, on both the detail label and the matching MonnaieDataGridView column; the named
    ''' columns must exist, since a missing name returns Nothing and the HeaderText assignment
    ''' fails.
    ''' </summary>
    Sub LibellePersonnalise()

        If LIBELLE_PAYS <> "" Then
            Label15.Text = LIBELLE_PAYS
            MonnaieDataGridView.Columns("Nationalite").HeaderText = LIBELLE_PAYS

        Else
            Label15.Text = "Pays"
            MonnaieDataGridView.Columns("Nationalite").HeaderText = "Pays"
        End If

        If LIBELLE_APPRECIATION <> "" Then
            EpoqueLabel.Text = LIBELLE_APPRECIATION
            ' The tooltip text is the same in both branches; only the label, header and menu text
            ' follow the custom name.
            ToolTip1.SetToolTip(Button11, "Ajouter ou supprimer des éléments")
            MonnaieDataGridView.Columns("Appréciation").HeaderText = LIBELLE_APPRECIATION
            CouleurToolStripMenuItem1.Text = LIBELLE_APPRECIATION
        Else
            EpoqueLabel.Text = "Appréciation"
            ToolTip1.SetToolTip(Button11, "Ajouter ou supprimer des éléments")
            MonnaieDataGridView.Columns("Appréciation").HeaderText = "Appréciation"
            CouleurToolStripMenuItem1.Text = "Appréciation"
        End If

        If LIBELLE_DATEACQUISITION <> "" Then
            Label13.Text = LIBELLE_DATEACQUISITION
            MonnaieDataGridView.Columns("DateAcquisition").HeaderText = LIBELLE_DATEACQUISITION
        Else
            Label13.Text = "Date Acquisition"
            MonnaieDataGridView.Columns("DateAcquisition").HeaderText = "Date Acquisition"
        End If

        If LIBELLE_NOTESPERSO <> "" Then
            Label18.Text = LIBELLE_NOTESPERSO
            MonnaieDataGridView.Columns("CommPerso").HeaderText = LIBELLE_NOTESPERSO
        Else
            Label18.Text = "Notes perso."
            MonnaieDataGridView.Columns("CommPerso").HeaderText = "Notes perso."
        End If

        If LIBELLE_RECOMPENSE <> "" Then
            Label4.Text = LIBELLE_RECOMPENSE
            MonnaieDataGridView.Columns("Recompense").HeaderText = LIBELLE_RECOMPENSE
        Else
            Label4.Text = "Récompense(s)"
            MonnaieDataGridView.Columns("Recompense").HeaderText = "Récompense(s)"
        End If

        If LIBELLE_AACQUERIR <> "" Then
            CheckBoxAacheter.Text = LIBELLE_AACQUERIR
            MonnaieDataGridView.Columns("Aacheter").HeaderText = LIBELLE_AACQUERIR
        Else
            CheckBoxAacheter.Text = "A voir"
            MonnaieDataGridView.Columns("Aacheter").HeaderText = "A voir"
        End If

        If LIBELLE_PARTICULARITE <> "" Then
            Label16.Text = LIBELLE_PARTICULARITE
            MonnaieDataGridView.Columns("Particularité").HeaderText = LIBELLE_PARTICULARITE
        Else
            Label16.Text = "Particularité"
            MonnaieDataGridView.Columns("Particularité").HeaderText = "Particularité"
        End If

        If LIBELLE_SCENARISTE <> "" Then
            Label10.Text = LIBELLE_SCENARISTE
            MonnaieDataGridView.Columns("Scenariste").HeaderText = LIBELLE_SCENARISTE
        Else
            Label10.Text = "Scénariste"
            MonnaieDataGridView.Columns("Scenariste").HeaderText = "Scénariste"
        End If
    End Sub

    Public Sub affichage_images()
        Dim finZone As Integer
        Dim Decalage As Integer
        Dim debutZone As Integer
        ' Any BACK_COULEUR_IMAGE value other than the three listed, including an empty one, gives
        ' a white background.
        Select Case BACK_COULEUR_IMAGE
            Case "Transparent"

                AversPictureBox.BackColor = Color.Transparent
                PictureBox2.BackColor = Color.Transparent
            Case "Noir"

                AversPictureBox.BackColor = Color.Black
                PictureBox2.BackColor = Color.Black
            Case "Gris"

                AversPictureBox.BackColor = Color.Silver
                PictureBox2.BackColor = Color.Silver
            Case Else
                AversPictureBox.BackColor = Color.White
                PictureBox2.BackColor = Color.White
        End Select

        ' PictureBox2 sits behind the cover enlarged by epaisseurCadre on each side, so black shows as a
        ' frame; matching the cover's background hides the frame. This overrides the colour chosen
        ' above.
        If AFFICHAGE_BORDURE_IMAGE Then
            PictureBox2.BackColor = Color.Black
        Else
            PictureBox2.BackColor = AversPictureBox.BackColor
        End If


        ' The cover's size comes from LARGEUR_IMAGE and HAUTEUR_IMAGE; only its Left is recomputed
        ' here, and its Top is left as it is.
        AversPictureBox.Width = LARGEUR_IMAGE
        AversPictureBox.Height = HAUTEUR_IMAGE


        debutZone = BtAvers.Left + BtAvers.Width - 2
        finZone = TxtboxDiametre.Left
        ' Centres the cover between that point and TxtboxDiametre, e.g. debutZone 100, finZone 400,
        ' width 160 give an offset of 70 and Left 170; the offset is negative when the cover is
        ' wider than the gap.
        Decalage = (finZone - debutZone - AversPictureBox.Width) / 2
        AversPictureBox.Left = debutZone + Decalage

        Try
            ' The frame thickness scales with SCALEFACTORX, truncated: a factor of 1.25 gives 1
            ' pixel and 2 gives 3 pixels per side.
            Dim epaisseurCadre As Integer = Int(1.5 * SCALEFACTORX)
            PictureBox2.Width = LARGEUR_IMAGE + 2 * epaisseurCadre
            PictureBox2.Height = HAUTEUR_IMAGE + 2 * epaisseurCadre

            PictureBox2.Left = AversPictureBox.Left - epaisseurCadre
            PictureBox2.Top = AversPictureBox.Top - epaisseurCadre

        Catch ex As Exception
            ' If sizing the frame throws, the cover falls back to 160 × 195 without being
            ' re-centred, and the frame box is hidden.
            AversPictureBox.Width = 160
            AversPictureBox.Height = 195
            PictureBox2.Visible = False
        End Try

    End Sub
End Class
