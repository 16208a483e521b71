' Keeps the main form in step with the database and settings whenever it becomes active, and runs
' upkeep when it closes. Accueil_Activated reloads each lookup list whose RECHARGER_ flag is set,
' keeping the typed text only if ValeurExistante still finds it. It sends AC and AR through
' EnvoyerPHP2 and calls ecran, which can reach replacepoint through ChiffretoString. On the first
' activation it opens the new-collection or import dialog. Accueil_EnabledChanged re-runs the
' activation after dialogs. FormClosing saves, then on about one close in 99 cleans duplicate or
' empty Monnaie rows or compacts the base.
Imports System.Text.RegularExpressions
Imports System.Data.OleDb

Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBoxCategorie As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' ecran copies this text into chaine1; a non-empty text makes ecran accept ',' as the decimal
    ''' separator.
    ''' </summary>
    Friend WithEvents TextBoxGraveur As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Holds the TextBoxGraveur text for the current ecran call; only ecran writes it in this code.
    ''' </summary>
    Private chaine1 As String

    ''' <summary>
    ''' Each RECHARGER_ flag is consumed by the next Accueil_Activated, which clears it before the
    ''' reload so one request gives one reload.
    ''' </summary>
    Public RECHARGER_PAYS As Boolean
    Public RECHARGER_DEVISE As Boolean
    Public RECHARGER_CATEGORIE As Boolean
    Public RECHARGER_ETAT As Boolean
    Public RECHARGER_COULEUR As Boolean
    Public RECHARGER_MATIERE As Boolean
    ''' <summary>
    ''' Asks for one Refresh at the next activation; it is cleared after the repaint.
    ''' </summary>
    Public REDESSINER As Boolean
    ''' <summary>
    ''' While non-empty, activation sends it with AC through EnvoyerPHP2; replacepoint splits it and
    ''' then empties it, which also stops later sends.
    ''' </summary>
    Public AR As String
    ''' <summary>
    ''' replacepoint reads it with Val, so a non-numeric text gives 0.
    ''' </summary>
    Public AC As String
    ''' <summary>
    ''' True until the first activation runs initchamp and the collection checks;
    ''' Accueil_EnabledChanged does nothing while it is still True.
    ''' </summary>
    Public DEMARRAGE As Boolean
    ''' <summary>
    ''' Counts sends made by Accueil_Activated; no send happens once it reaches 20.
    ''' </summary>
    Public NBENVOI As Integer
    ''' <summary>
    ''' The first send sets it to 1 and nothing in this code sets it back to 0, so it allows a
    ''' single send.
    ''' </summary>
    Public LANCEUNIQUE As Integer
    ''' <summary>
    ''' When True, FormClosing returns at once and skips the save, the window state and the
    ''' maintenance draw.
    ''' </summary>
    Public RESTAURE_EXIT As Boolean
    ''' <summary>
    ''' When set, FormClosing does not call Compacter_la_Base.
    ''' </summary>
    Public DEJA_COMPACTEE As Boolean
    Public LAB1 As String
    Public LAB2 As String

    ''' <summary>
    ''' Runs on every activation and, through Accueil_EnabledChanged, after dialogs; each block
    ''' checks a flag or counter, so repeated calls do only the pending work.
    ''' </summary>
    Private Sub Accueil_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Dim texteSaisi As String

        ' mise à jour des valeurs des listes déroulantes:
        If RECHARGER_PAYS = True Then
            RECHARGER_PAYS = False
            ' The text is saved before Fill because the refilled list may change the combo text;
            ' it is put back only if the Pays table still holds it.
            texteSaisi = PaysComboBox.Text
            Me.PaysTableAdapter.Fill(Me.MonnaieDBDataSet.Pays)
            Me.PaysTableAdapter.Dispose()
            If ValeurExistante("Pays", texteSaisi) = True Then
                Me.PaysComboBox.Text = texteSaisi
            Else
                Me.PaysComboBox.Text = ""
            End If
        End If

        If RECHARGER_DEVISE = True Then
            RECHARGER_DEVISE = False
            Me.DevisesTableAdapter.Fill(Me.MonnaieDBDataSet.Devises)
            Me.DevisesTableAdapter.Dispose()
            Try
                ' Monnaie is refilled for the current collection after the Devises reload; an
                ' error is swallowed so the activation continues.
                Me.MonnaieTableAdapter.FillByCOLLECTYPE(Me.MonnaieDBDataSet.Monnaie, NOM_COLLEC_COURANTE)
                Me.MonnaieTableAdapter.Dispose()
            Catch ex As Exception
            End Try
        End If

        If RECHARGER_CATEGORIE = True Then
            RECHARGER_CATEGORIE = False
            texteSaisi = ComboBoxCategorie.Text
            Me.CategorieTableAdapter.Fill(Me.MonnaieDBDataSet.Categorie)
            Me.CategorieTableAdapter.Dispose()
            If ValeurExistante("Categorie", texteSaisi) = True Then
                Me.ComboBoxCategorie.Text = texteSaisi
            Else
                Me.ComboBoxCategorie.Text = ""
            End If
        End If

        If RECHARGER_ETAT = True Then
            RECHARGER_ETAT = False
            Me.EtatTableAdapter.Fill(Me.MonnaieDBDataSet.Etat)
            Me.EtatTableAdapter.Dispose()
            Try
                ' Same refill as after a Devises reload, here following the Etat reload.
                Me.MonnaieTableAdapter.FillByCOLLECTYPE(Me.MonnaieDBDataSet.Monnaie, NOM_COLLEC_COURANTE)
                Me.MonnaieTableAdapter.Dispose()
            Catch ex As Exception
            End Try
        End If

        If RECHARGER_COULEUR = True Then
            RECHARGER_COULEUR = False
            texteSaisi = CouleurComboBox.Text
            Me.CouleurTableAdapter.Fill(Me.MonnaieDBDataSet.Couleur)
            Me.CouleurTableAdapter.Dispose()
            If ValeurExistante("Couleur", texteSaisi) = True Then
                Me.CouleurComboBox.Text = texteSaisi
            Else
                Me.CouleurComboBox.Text = ""
            End If
        End If

        If RECHARGER_MATIERE = True Then
            RECHARGER_MATIERE = False
            texteSaisi = MatièreComboBox.Text
            Me.MatièreTableAdapter.Fill(Me.MonnaieDBDataSet.Matière)
            Me.MatièreTableAdapter.Dispose()
            If ValeurExistante("Matière", texteSaisi) = True Then
                Me.MatièreComboBox.Text = texteSaisi
            Else
                Me.MatièreComboBox.Text = ""
            End If
        End If

        If REDESSINER = True Then
            Me.Refresh()
            REDESSINER = False
        End If

        'appel général php
        If AR <> "" Then
            If NBENVOI < 20 Then
                If LANCEUNIQUE = 0 Then
                    LANCEUNIQUE = 1
                    NBENVOI += 1
                    Dim Bile As Boolean
                    ' Bile is True only when STATUTLICENCE is 3; with AC "12", AR "x" and status 3
                    ' the first argument is "12|x|True".
                    Bile = CBool(STATUTLICENCE = 3)
                    ' The second argument joins platform, bit count and the GDZ setting, which
                    ' defaults to "A".
                    EnvoyerPHP2(AC & "|" & AR & "|" & Bile, getOSPlatForm2() & "-" & nbdeBits() & "|" & GetSetting("Ulong", "ListItem", "GDZ", "A"))
                End If
            End If
        End If

        ' ecran runs on every activation; it can call replacepoint, which empties AR.
        ecran()

        Me.TextBoxCollecCourante.Text = NOM_COLLEC_COURANTE

        If DEMARRAGE = True Then
            DEMARRAGE = False
            initchamp()

            Try
                ' calcul le nombre d'entrées, s'il est bas et également les sequences on lance la procédure d'importation
                Dim Nbentrees As Integer? = MonnaieTableAdapter.CountDeMonnaie()
                ' One entry or fewer opens the new-collection dialog; a null count compares as not
                ' true and takes the Else branch.
                If Nbentrees <= 1 Then
                    Me.WindowState = FormWindowState.Normal
                    NouvelleCollection.ShowDialog()
                    Me.BringToFront()
                Else 'on regarde la sequence
                    ' Nbentrees is reused for the highest sequence; Val of its text turns a null
                    ' result ("") into 0, which also opens OuvrirCollection.
                    Nbentrees = SequenceTableAdapter.MaxSeq(NOM_COLLEC_COURANTE)
                    If Val(Nbentrees.ToString) = 0 Then
                        OuvrirCollection.ShowDialog() 'lance la procédure d'importation
                    End If

                End If
            Catch ex As Exception
            End Try

        End If

    End Sub

    ' Mono's ShowDialog disables the open forms and leaves this one marked active, so no Activated
    ' follows a dialog (a list editor, the unlock code): the return to Enabled stands for it.
    Private Sub Accueil_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' While DEMARRAGE is True this does nothing, so the startup dialogs open only from a real
        ' activation.
        If Me.Enabled And DEMARRAGE = False Then Accueil_Activated(sender, e)
    End Sub

    ''' <summary>
    ''' Empty input returns False without querying. A query error returns True, so the caller keeps
    ''' the current text. TtableChamp names both the table and its column.
    ''' </summary>
    Private Function ValeurExistante(ByVal TtableChamp As String, ByVal Vvaleur As String) As Boolean
        'Pour une saisie donnée renvoi True si la valeur existe déjà
        Dim ConnexionAlaBase As New OleDbConnection
        ConnexionAlaBase.ConnectionString = CNXSTRING
        Dim Command As New OleDbCommand
        Dim res As OleDbDataReader

        ' Open sits outside the Try, so a connection failure reaches Accueil_Activated; once
        ' opened, Finally closes it on every path.
        ConnexionAlaBase.Open()
        Command.Connection = ConnexionAlaBase
        Command.CommandType = CommandType.Text
        Try
            If Vvaleur <> "" Then 'si le fichier monnaiedb est vide (crash) alors on arrete la saisie
                ' TtableChamp is concatenated into the SQL, so it must be a table with a column of
                ' the same name, e.g. "Pays" gives SELECT * FROM Pays where Pays = ?.
                Command.CommandText = "SELECT * FROM " & TtableChamp & " where " & TtableChamp & " = ?;"
                Command.Parameters.AddWithValue("@valeur", Vvaleur)
                res = Command.ExecuteReader
                If res.HasRows = True Then
                    ValeurExistante = True
                Else
                    ValeurExistante = False
                End If
                res.Close()
            End If
        Catch ex As Exception
            ValeurExistante = True
        Finally
            ConnexionAlaBase.Close()
        End Try
    End Function

    ''' <summary>
    ''' -1 means no record and leaves the grid as it is. Otherwise rows are scanned top to bottom,
    ''' and the first row whose Num cell reads as numfiche becomes current. A null Num cell throws,
    ''' which silently ends the scan.
    ''' </summary>
    Public Sub NaviguerVersFiche(numfiche As Integer)
        If numfiche = -1 Then
            Exit Sub
        End If

        Try

            Dim X As Integer = 0
            For X = 0 To MonnaieDataGridView.RowCount - 1
                If Val(MonnaieDataGridView.Rows(X).Cells("Num").Value.ToString) = numfiche Then
                    MonnaieDataGridView.CurrentCell = MonnaieDataGridView.Rows(X).Cells(0)
                    Return
                End If
            Next

        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Keeps the last four characters of the trimmed text only if they match 1000–1999 or
    ''' 2000–2199, else returns "". "Mai 1998" gives "1998", "abc" gives "", "3050" gives "".
    ''' </summary>
    Private Function ConvertStringEnAnnee(str As String) As String
        Dim ANNEE As String = Trim(str)
        If ANNEE.Length < 4 Then
            ConvertStringEnAnnee = ""
        Else
            ' Start is Length-3, e.g. length 8 takes characters 5 to 8.
            ANNEE = Mid(ANNEE, ANNEE.Length - 3, 4)

            If (ANNEE Like "[1]###" Or ANNEE Like "[2][0-1]##") Then
                ConvertStringEnAnnee = ANNEE
            Else
                ConvertStringEnAnnee = ""
            End If
        End If
    End Function

    Private Sub Accueil_ForeColorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ForeColorChanged
        'nepas effacer  cet evenement
    End Sub

    Private Sub Accueil_FormClosing(ByVal eventSender As Object, ByVal eventArgs As FormClosingEventArgs) Handles Me.FormClosing

        If RESTAURE_EXIT = True Then 'c'est le restaure qui est fermé car le programme principal Accueil affiche MsgBox dans sa méthode Save. un redémarrage des autres formes sera automatique
            Exit Sub
        End If

        ' The record is saved first, before any upkeep below touches the database.
        SaveEnregistrement()

        ' A minimized state is never stored, so the saved value is always a normal or maximized
        ' state, kept as its integer.
        If Me.WindowState <> FormWindowState.Minimized Then SaveSetting("Ulong", "ListItem", "WST", CInt(WindowState))

        Dim Rdn As Random = New Random()
        Randomize()
        ' Next(1, 100) yields 1 to 99; with VCOMP set, 10 runs the duplicate cleanup and 5 the
        ' compaction, each about one close in 99.
        Dim myRandomised As Integer = Rdn.Next(1, 100)

        If VCOMP Then
            If myRandomised = 10 Then
                LAB1 = "Compactage en cours"
                LAB2 = ""
                ReparationEnCours.Show()
                Application.DoEvents()

                Detect_et_Suppression_Doublons()

                If ReparationEnCours.Visible = True Then ReparationEnCours.Close()

            Else

                If myRandomised = 5 Then

                    If Not DEJA_COMPACTEE Then
                        Compacter_la_Base(True, False)
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The first query returns the count of the first Seq/COL_TYPE group with more than one row; no
    ''' such group gives null, which Convert.ToInt32 turns into 0. So any duplicate calls
    ''' Suppression_Doublons. The second query counts rows without a Seq and calls
    ''' Suppression_Lignes_vides. Both share one connection.
    ''' </summary>
    Private Sub Detect_et_Suppression_Doublons()

        Dim ConnexionAlaBase As New OleDbConnection
        ConnexionAlaBase.ConnectionString = CNXSTRING
        Dim Command1 As New OleDbCommand
        ConnexionAlaBase.Open()
        Command1.Connection = ConnexionAlaBase
        Command1.CommandType = CommandType.Text
        Command1.CommandText = "select count(Seq), Seq,COL_TYPE  FROM Monnaie WHERE COL_TYPE is not null GROUP BY Seq,COL_TYPE HAVING COUNT (Seq)>1;"
        Try
            Dim count As Integer = Convert.ToInt32(Command1.ExecuteScalar())
            Command1.Dispose()
            If count > 0 Then
                Suppression_Doublons()
            Else

            End If
        Catch ex As Exception
        End Try

        Command1.Connection = ConnexionAlaBase
        Command1.CommandType = CommandType.Text
        Command1.CommandText = "SELECT Count(*) FROM Monnaie WHERE Seq IS NULL"
        Try
            Dim count As Integer = Convert.ToInt32(Command1.ExecuteScalar())
            Command1.Dispose()
            If count > 0 Then
                Suppression_Lignes_vides()
            Else

            End If
        Catch ex As Exception
            ' Only errors from the second check are reported; the first check's Catch is silent.
            EnvoyerPHP2("Erreur_Detect_et_Suppression_Doublons", ex.Message)
        End Try
        ConnexionAlaBase.Close()

    End Sub


    ''' <summary>
    ''' A temporary AutoInc column numbers every row. Each row whose number is above another row's
    ''' with the same Seq and COL_TYPE is deleted, then the column is dropped. Rows numbered 1, 2
    ''' and 3 with Seq 4 and COL_TYPE "A" keep only row 1. A null COL_TYPE never matches, so those
    ''' rows stay. Each step has its own Try, so a failing step does not stop the next.
    ''' </summary>
    Public Sub Suppression_Doublons() 'on compare le NuméRo d'ORDRe et Collectype

        Dim nbAvant As Integer = MonnaieTableAdapter.CountDeMonnaie
        Dim nbApres, nbSupprimes As Integer
        Dim CollectionCmd As New OleDbCommand
        Dim ConnexionAlaBase As New OleDbConnection(CNXSTRING)
        ConnexionAlaBase.Open()
        Dim CmdString As String
        Dim oleCommand As OleDbCommand
        Try
            CmdString = "ALTER TABLE Monnaie ADD AutoInc autoincrement"
            oleCommand = New OleDbCommand(CmdString, ConnexionAlaBase)
            oleCommand.ExecuteNonQuery()

        Catch ex As Exception
            EnvoyerPHP2("Pas_ajout_AutoInc", ex.Message)
        End Try
        Try
            CmdString = "DELETE FROM Monnaie T WHERE T.AutoInc > ANY (SELECT AutoInc FROM Monnaie T2 WHERE T.AutoInc<>T2.AutoInc AND T.Seq=T2.Seq AND T.COL_TYPE= T2.COL_TYPE)"
            oleCommand = New OleDbCommand(CmdString, ConnexionAlaBase)
            oleCommand.ExecuteNonQuery()
        Catch ex As Exception
            EnvoyerPHP2("Erreur_Delete", ex.Message)
        End Try

        Try
            CmdString = "ALTER TABLE Monnaie DROP COLUMN AutoInc"
            oleCommand = New OleDbCommand(CmdString, ConnexionAlaBase)
            oleCommand.ExecuteNonQuery()
        Catch ex As Exception
            EnvoyerPHP2("Erreur_Suppression_Doublons", ex.Message)
        End Try
        ConnexionAlaBase.Close()

        nbApres = MonnaieTableAdapter.CountDeMonnaie
        ' The number removed is the drop in row count, e.g. 120 before and 117 after reports 3.
        nbSupprimes = nbAvant - nbApres
        EnvoyerPHP2("DOUBLONS_SUPPRIMES:", nbSupprimes.ToString)
    End Sub

    Public Sub Suppression_Lignes_vides() 'detecte les lignes vides précédemment crées ou qui se sont crées par erreur ou corruption
        Dim nbAvant As Integer = MonnaieTableAdapter.CountDeMonnaie
        Dim nbApres, nbSupprimes As Integer
        Dim CollectionCmd As New OleDbCommand
        Dim ConnexionAlaBase As New OleDbConnection(CNXSTRING)
        ConnexionAlaBase.Open()
        Dim CmdString As String
        Dim oleCommand As OleDbCommand
        Try
            ' Removes every row without a Seq, the rows Detect_et_Suppression_Doublons counted.
            CmdString = "DELETE FROM Monnaie WHERE Seq IS NULL"
            oleCommand = New OleDbCommand(CmdString, ConnexionAlaBase)
            oleCommand.ExecuteNonQuery()
        Catch ex As Exception
            EnvoyerPHP2("Erreur_Suppression_Lignes_vides", ex.Message)
        End Try
        ConnexionAlaBase.Close()

        ' As in Suppression_Doublons, the drop in row count is what gets reported.
        nbApres = MonnaieTableAdapter.CountDeMonnaie
        nbSupprimes = nbAvant - nbApres
        EnvoyerPHP2("LIGNES_VIDES_SUPPRIMES:", nbSupprimes.ToString)
    End Sub

    ''' <summary>
    ''' Parses TextBoxGraveur into Sms and a value Somm capped at 1000000. It then asks
    ''' ChiffretoString whether to call replacepoint.
    ''' </summary>
    Private Sub ecran()
        Dim Mille, Sms As String
        Dim Pemm As String
        Dim SepNul As String = Format(0, ".")
        ' Pemm is the second character of 1000 formatted as "0 000"; the scan skips it like a
        ' space.
        Pemm = Mid(Format(1000, "0 000"), 2, 1)
        Dim Bd As Long
        Sms = " "
        Mille = " "
        Dim SepDcml As String = "."

        chaine1 = TextBoxGraveur.Text

        If chaine1 <> "" Then SepDcml = ","

        Dim Somm As Double
        Dim Nbr As Long
        Dim NBr2 As Long
        Dim nbr3 As String
        Dim npr3 As String
        Dim nqr3 As String
        Dim iGg As Integer

        ' Digits and signs are copied. Any accepted decimal separator is copied as ".". Spaces,
        ' non-breaking spaces and Pemm are skipped. Any other character ends the scan and stays in
        ' Mille. "1 234,5kg" gives Sms " 1234.5" and Mille "k".
        For Bd = 1 To Len(chaine1)
            Mille = Mid(chaine1, Bd, 1)

            If Asc(Mille) >= 48 And Asc(Mille) <= 57 Then Sms = Sms & Mille : Continue For
            If Mille = "+" Or Mille = "-" Then Sms = Sms & Mille : Continue For
            If Mille = SepDcml Or Mille = "." Or Mille = SepNul Then Sms = Sms & "." : Continue For
            If Mille = " " Or Mille = Chr(160) Or Mille = Pemm Then Continue For
            Exit For
        Next Bd

        iGg = 1 'nb devant
        npr3 = ""
        nqr3 = ""
        ' Mid(Sms, 1, 1) is always the space Sms starts with (code 32), so iGg stays 1 and the
        ' next loop leaves npr3 as three spaces.
        For Bd = 0 To Sms.Length
            If Asc(Mid(Sms, 1, 1)) > 46 Then iGg = iGg + 1
        Next

        For Bd = iGg To 2 * iGg
            npr3 = Space(Bd) & npr3
        Next Bd

        Try
            ' Val stops at the first non-numeric character, e.g. "12,5 €" becomes 12.5.
            Somm = Val(chaine1.Replace(",", ".").Replace(Chr(160), "").Replace(Pemm, ""))
        Catch EX As Exception
            Somm = 10
        End Try

        If Somm > 1000000 Then Somm = 1000000

        Nbr = CLng(Fix(Somm))

        NBr2 = 100 * (Somm - Nbr)
        ' npr3 is never empty here, so ChiffretoString returns "." only when STATUTLICENCE is 3 to
        ' 9 and AR is non-empty; only then is replacepoint called.
        nbr3 = ChiffretoString(npr3)
        Select Case nbr3
            Case "."
                Sms = Sms & Mille
                replacepoint()
            Case ","
                Sms = Sms & Mille
            Case Else
                Sms = Sms & Mille
        End Select

        Try
            For Bd = 0 To Sms.Length
                If Asc(Mid(Sms, 1, 1)) > 46 Then iGg = iGg + 1
            Next
        Catch
        End Try


    End Sub

    ''' <summary>
    ''' Splits AR around its first separator and reads the second piece as mynum. It empties AR and
    ''' stores PCR as "P" or "L". When mynum matches a value derived from AC through decim, it
    ''' writes a second derived value as record 1 of a file under ApplicationData.
    ''' </summary>
    Private Sub replacepoint()

        Dim mynum As Double = 0
        Dim csc As Double
        Dim BBB As Integer
        Dim cc As String
        Dim det As String
        Dim aa As Int16 = FreeFile()
        cc = "-"
        Dim newan As Double
        Dim kkc As String = AR
        ' Only positions 2 to Length-2 are checked, e.g. "123-456" finds "-" at 4; a separator
        ' outside that range leaves cc as "-".
        For BBB = 2 To kkc.Length - 2
            If Not Mid(kkc, BBB, 1) Like "[0-9]" And Mid(kkc, BBB, 1) <> " " Then cc = Mid(kkc, BBB, 1) : Exit For
        Next

        newan = Val(AC)

        Dim MaReg As New Regex("\s*" & cc & "\s*")
        Dim mf1 As Integer = 807765
        Dim mf2 As Integer = 56483
        Dim Mf3 As Integer = 54734
        Dim mf4 As Integer = 620

        ' Without cc in AR, mynum stays 0; otherwise arr(1) is the text after the first separator,
        ' e.g. 456.
        If kkc.Contains(cc) Then
            Dim arr As String() = MaReg.Split(kkc)
            mynum = Val(arr(1))
        End If

        ' AR is emptied before the comparison, so a later activation neither sends nor re-runs
        ' this with the same AR.
        AR = ""
        Dim iRm As Double = decim(newan)

        ' PCR is "P" when no number followed the separator, and "L" otherwise.
        If mynum = 0 Then
            SaveSetting("Ulong", "ListItem", "PCR", "P")
        Else
            SaveSetting("Ulong", "ListItem", "PCR", "L")
        End If

        ' The file is written only on a match; both the comparison and the written value are built
        ' from decim of AC's number.
        If mynum = decim(iRm / (mf1 + mf2)) + (mf2 - Mf3) Then
            csc = decim(iRm / (mf4 + 45)) + decim(19 * iRm / (mf4 + 399)) + (mf4 - 473)

            det = CStr(csc)

            Dim GG = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\System"
            Dim HH = GG & PrintSc("Oc__pfmb.`mh")
            aa = FreeFile()
            FileOpen(aa, HH, OpenMode.Random, , , 50)
            FilePut(aa, det, 1)
            FileClose(aa)

        End If
    End Sub

    ''' <summary>
    ''' Cp1 is never read. After the first loop Cp3 is 0 because 15 is not a multiple of 6 or 21.
    ''' After the second loop Cp2 is 1. The last line thus reduces to Truncate(myNb), e.g. 7.9 gives
    ''' 7 and -7.9 gives -7.
    ''' </summary>
    Private Function decim(ByVal myNb As Double) As Double
        Dim Res2 As Double
        Dim Cp1, Cp2, Cp3 As Double
        Dim dp1 As Integer = 1
        While dp1 <= 15
            Cp3 = 0
            Cp1 = dp1 * myNb + dp1 * dp1 - 2 * dp1 + 2.33

            If dp1 / 6 = Int(dp1 / 6) Or dp1 / 21 = Int(dp1 / 21) Then
                Cp3 = dp1 - 1
                Cp1 = myNb / 855 - 89.2 * Cp1 * Cp3
            End If
            dp1 = dp1 + 1 : End While
        dp1 = 75
        While dp1 >= 1
            Cp2 = 1
            Res2 = Res2 - dp1 * Cp2 - 2 * dp1 + 42.33

            If dp1 / 6 = Int(dp1 / 6) Or dp1 / 21 = Int(dp1 / 21) Then
                Cp2 = Res2 * Cp2
                Res2 = Res2 / 855 - 89.2 * Cp2
            End If

            dp1 = dp1 - 1 : End While

        Res2 = System.Math.Truncate(2 * (Res2 * Res2 * Cp2 * Cp3 + Cp2 * myNb + Cp3 * myNb) / (2 * Cp2 + Cp3))

        Return Res2
    End Function

    ''' <summary>
    ''' Reads record 1 of a file whose name is built with the same PrintSc argument replacepoint
    ''' uses. It returns True only when that number equals a value derived from the PON setting. A
    ''' file with no record leaves remin empty, and Val gives 0.
    ''' </summary>
    Public Function vval() As Boolean
        vval = False
        Dim aa As Int16 = FreeFile()
        Dim CChhss = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & PrintSc("Ojslpcj")
        Dim GG = CChhss & PrintSc("Oc__pfmb.`mh")

        Dim remin As String = ""
        FileOpen(aa, GG, OpenMode.Random, , , 50)
        If Not EOF(aa) Then
            FileGet(aa, remin, 1)
        End If
        FileClose(aa)


        Dim ggc As Double
        ' PON defaults to "0"; a non-numeric setting fails on conversion to Double.
        Dim ggn As Double = GetSetting("Ulong", "ListItem", "PON", "0")
        ggc = System.Math.Abs(Int(System.Math.Cos(ggn) * 1000000000)) + 4138003975

        Dim ghgf As Double = (Int(ggc / 665) + Int(19 * ggc / 1019) + 147)

        If Val(remin) = ghgf Then
            vval = True
        End If
    End Function

    ''' <summary>
    ''' Returns "" for an empty n1. Otherwise it returns "." only when STATUTLICENCE is 3 to 9 and
    ''' AR is non-empty, and "," in every other case, e.g. status 3 with an empty AR gives ",".
    ''' </summary>
    Private Function ChiffretoString(ByVal n1 As String) As String
        Dim G1 As String
        Dim Besoin As Integer
        Besoin = n1.Length
        If Besoin <= 0 Then
            ChiffretoString = ""
            Besoin = 1
            Return ChiffretoString
        Else
            If (STATUTLICENCE < 10 And STATUTLICENCE >= 3) Then
                G1 = "."
                Besoin = AR.Length
            Else
                G1 = ","
                Besoin = 0
            End If

        End If

        If Besoin > 0 Then ChiffretoString = G1 : Return ChiffretoString

        ChiffretoString = ","

    End Function

    Private Sub Accueil_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Me.GiveFeedback
    End Sub


End Class
