' Gathers a form's helpers for building an unlock-information mail, sending background usage
' reports, exporting the grid to an OpenOffice Calc sheet, opening web pages and locating the
' default browser, plus menu handlers that open dialogs. ContacterAuteur and EnvoyerPHP2 both read
' VERSION_COURANTE, so it must be set before either runs. Settings are read and written under the
' "Ulong"/"ListItem" registry section through GetSetting and SaveSetting. The export walks the
' grid in the order given by ORDRE_EXCEL and writes cells one at a time over COM automation.
Imports Microsoft.Office.Interop
Imports System.Drawing.Imaging
Imports Microsoft.Web.WebView2.Core
Imports System.Web
Imports System.Threading

Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    Public VERSION_COURANTE As String

    ''' <summary>
    ''' Turns a string into a numeric code of at most 8 digits, or "" when the input is empty or any
    ''' step throws. Each character adds (its code + its 1-based position) times a power of ten set
    ''' by its distance from the end. Two constants are then added, and the first only when the sum
    ''' is below 10000000. Example "AB": (65+1)*10 + (66+2)*1 = 728, plus 10991995 gives 10992723,
    ''' plus 1027284 gives "12020007".
    ''' </summary>
    Private Function transform(Num As String) As String

        Dim i As Integer
        Dim val As Double
        Dim pos As Integer
        Dim num_int As Double
        Dim Num_fin As String

        num_int = 0

        transform = ""

        If Num = "" Then Exit Function

        Try
            ' Only the last 10 characters are kept; Mid tolerates a length past the end of the
            ' string.
            If Num.Length > 10 Then
                Num = Mid(Num, Num.Length - 9, Num.Length)
            End If

            For i = 1 To Num.Length
                pos = Num.Length - (i - 1)
                val = (Asc(Mid(Num, i, 1)) + i) * (10 ^ (pos - 1))
                num_int = num_int + val
            Next

            If num_int < 10000000 Then
                num_int = num_int + 10991995
            End If

            num_int = num_int + 1027284

            ' The all-'#' format writes the integer part only, with no grouping separators.
            Num_fin = Trim(num_int.ToString("########################################"))

            If Num_fin.Length > 8 Then
                ' Keeps the last 8 digits.
                Num_fin = Mid(Num_fin, Num_fin.Length - 7, Num_fin.Length)
            End If

            transform = Num_fin

        Catch ex As Exception

        End Try
    End Function


    ''' <summary>
    ''' Builds the unlock line "PON-PCR**language**licence status**version" and opens a mail to the
    ''' contact address with it as the body.
    ''' </summary>
    Public Sub ContacterAuteur()
        Dim Mel As String
        Dim chaine As String = GetSetting("Ulong", "ListItem", "GDZ", "X")
        Dim nomlanguage As String = "A" 'langue non active

        Dim param_licence As String
        Dim PON As String
        Dim PCR As String
        Dim val As Double
        Dim vers As String
        Dim Statut_licence As String

        ' Language is "X" when the GDZ setting is absent, the first two characters when the third
        ' is ":" and the value is longer than 3, and "A" otherwise.
        If chaine = "X" Then nomlanguage = "X"
        If chaine.Length > 3 Then
            If Mid(chaine, 3, 1) = ":" Then
                nomlanguage = Mid(chaine, 1, 2)
            End If
        End If

        Statut_licence = STATUTLICENCE ' 0 absence de licence (A) 1 licence version test (X) 2 licence version de prod (W)

        ' The stored PON text is converted implicitly to Double, so a non-numeric value throws
        ' here.
        val = GetSetting("Ulong", "ListItem", "PON", "0")
        PCR = GetSetting("Ulong", "ListItem", "PCR", "L")

        ' With a stored value of 0, cos gives 1, so PON is 1000000000 plus the constant, followed
        ' by "B".
        PON = Math.Abs(Int(Math.Cos(val) * 1000000000)) + 4138003975 & "B"

        ' Throws if VERSION_COURANTE was never set.
        vers = VERSION_COURANTE.Replace(".", "")

        param_licence = "informations de déverrouillage : " & PON & "-" & PCR & "**" & nomlanguage & "**" & Statut_licence & "**" & vers & "  (ne pas effacer svp)"

        Mel = "contact@editeur-logiciels.example"
        SendMail(Mel, "", "", "Ma Vidéothèque", param_licence)
    End Sub

    ''' <summary>
    ''' Trims the string, then strips every trailing "20" pair. Example: "ab2020" gives "ab", while
    ''' "202" is unchanged because its last two characters are "02".
    ''' </summary>
    Private Function Supprimer20ADroite(st As String) As String
        st = Trim(st)
        Do While st.Length >= 2
            If Mid(st, st.Length - 1, 2) = "20" Then
                st = Mid(st, 1, st.Length - 2)
            Else
                Exit Do
            End If
        Loop

        Supprimer20ADroite = st
    End Function


    Public Sub EnvoyerPHP2(evenement As String, detail As String)
        Try
            Dim Nom As String = System.Environment.MachineName & "\" & System.Environment.UserName
            Nom = Nom.Replace(" ", "_")

            Dim ThreadPHP As Thread
            Dim GetReq As String
            GetReq = "https://www.editeur-logiciels.example/lanc/videotheque/am1.php?machaine=" & Nom & "|" & VERSION_COURANTE & "|" & evenement & "|" & detail
            ' Spaces become "_" and "&" becomes "Etcom", so the values cannot split the query
            ' string into extra parameters.
            GetReq = GetReq.Replace(" ", "_")
            GetReq = GetReq.Replace("&", "Etcom")
            ThreadPHP = New Thread(AddressOf accespageAsyncNew)
            ' The URL is passed inside a one-element Object array, which is the form the thread
            ' start method receives.
            ThreadPHP.Start(New Object() {GetReq})

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens a new Calc document over COM automation and lays it out in three parts: a merged title
    ''' in row 0, headers in row 1, and grid row i in sheet row i + 2. If Calc cannot be started, a
    ''' message is shown and nothing is written. Any later error shows its message and leaves the
    ''' sheet partly filled.
    ''' </summary>
    Public Sub Export_OpenOffice()

        'instance d'openoffice
        Dim objServiceManager As Object
        Dim objDesktop As Object
        Dim objDocument As Object
        Dim oBorderLine As Object
        Dim oTableBorder As Object
        Dim oBorderLine2 As Object

        Dim objSheet As Object

        Dim i As Integer
        Dim j As Integer
        Dim colonneGrille As Integer

        Dim proprietesChargement() As Object = New Object() {}
        Dim aExporter As Boolean
        Dim Valeur As String
        Dim ligneEntete As Integer = 0

        Try
            objServiceManager = CreateObject("com.sun.star.ServiceManager")
            objDesktop = objServiceManager.createInstance("com.sun.star.frame.Desktop")

            objDocument = objDesktop.loadComponentFromURL("private:factory/scalc", "_blank", 0, proprietesChargement)
        Catch ex As Exception
            MsgBox("Cette fonction nécessite OpenOffice Calc." & vbCrLf & "Vérifiez que cette application est (correctement) installée. " & vbCrLf & "Dans le cas contraire, vous pouvez l'installer gratuitement depuis www.openoffice.org/fr/", MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        '***************  Personal code to set the values in document

        Try

            objSheet = objDocument.getsheets.getbyindex(0)

            ' The title cell spans A1:G1.
            objSheet.getCellRangeByName("A1:G1").merge(True)

            objSheet.getCellByPosition(0, 0).SetString(NOM_COLLEC_COURANTE)
            objSheet.getCellByPosition(0, 0).CharWeight = 150

            objSheet.getcellbyposition(0, 0).setPropertyValue("CharColor", RGB(300, 50, 35))
            ' Row 0 holds the merged title. The headers go in row ligneEntete, and data starts at row ligneEntete
            ' + 1.
            ligneEntete = ligneEntete + 1


            '*** création des biordures
            Dim colonneFeuille As Integer = 0

            'Créer les structures
            oBorderLine = objServiceManager.Bridge_GetStruct("com.sun.star.table.BorderLine")
            oBorderLine.Color = RGB(0, 0, 255)
            oBorderLine.InnerLineWidth = 0
            oBorderLine.OuterLineWidth = 26
            oBorderLine.LineDistance = 24


            oBorderLine2 = objServiceManager.Bridge_GetStruct("com.sun.star.table.BorderLine")
            oBorderLine.Color = RGB(0, 0, 255)
            oBorderLine.InnerLineWidth = 0
            oBorderLine.OuterLineWidth = 0
            oBorderLine.LineDistance = 0

            ' The cells' outer edges use oBorderLine and the lines between cells use oBorderLine2.
            ' All six Is*Valid flags are set so that each line is applied.
            oTableBorder = objServiceManager.Bridge_GetStruct("com.sun.star.table.TableBorder")
            oBorderLine.OuterLineWidth = 50
            oBorderLine.InnerLineWidth = 0
            oBorderLine.Color = 0


            'Configurer la structure
            oTableBorder.IsTopLineValid = 1
            oTableBorder.IsBottomLineValid = 1
            oTableBorder.IsLeftLineValid = 1
            oTableBorder.IsRightLineValid = 1
            oTableBorder.IsHorizontalLineValid = 1
            oTableBorder.IsVerticalLineValid = 1


            ' Applique le style

            oTableBorder.TopLine = oBorderLine
            oTableBorder.BottomLine = oBorderLine
            oTableBorder.LeftLine = oBorderLine
            oTableBorder.RightLine = oBorderLine

            oTableBorder.HorizontalLine = oBorderLine2
            oTableBorder.VerticalLine = oBorderLine2
            '***************************

            For j = 0 To MonnaieDataGridView.Columns.Count - 1
                ' ORDRE_EXCEL maps export position j to a grid column. COLONNES_A_EXPORTER is
                ' indexed by position j, not by grid column.
                colonneGrille = ORDRE_EXCEL(j)
                aExporter = COLONNES_A_EXPORTER(j)
                If aExporter = True Then

                    objSheet.getCellByPosition(colonneFeuille, ligneEntete).SetString(MonnaieDataGridView.Columns(colonneGrille).HeaderText)
                    objSheet.getcellbyposition(colonneFeuille, ligneEntete).SetPropertyValue("CellBackColor", RGB(66, 239, 249))
                    objSheet.getCellByPosition(colonneFeuille, ligneEntete).CharWeight = 150
                    objSheet.getCellByPosition(colonneFeuille, ligneEntete).tableBorder = oTableBorder

                    ' colonneFeuille counts only exported columns, so skipped columns leave no gap in the
                    ' sheet.
                    colonneFeuille = colonneFeuille + 1
                End If
            Next

            For i = 0 To MonnaieDataGridView.Rows.Count - 1
                colonneFeuille = 0
                For j = 0 To MonnaieDataGridView.Columns.Count - 1
                    colonneGrille = ORDRE_EXCEL(j)
                    aExporter = COLONNES_A_EXPORTER(j)
                    If aExporter = True Then
                        ' A cell whose Value is Nothing throws here, which ends the export through
                        ' the outer Catch.
                        Valeur = MonnaieDataGridView(colonneGrille, i).Value.ToString
                        ' The flags in these grid columns are shown as "Oui"/"Non"; any other
                        ' value is written unchanged.
                        If colonneGrille = 2 Or colonneGrille = 16 Or colonneGrille = 20 Or colonneGrille = 21 Then
                            If Valeur = "1" Then
                                Valeur = "Oui"
                            End If
                            If Valeur = "0" Then
                                Valeur = "Non"
                            End If
                        End If

                        ' Date columns are rewritten as dd/MM/yyyy when longer than 6 characters.
                        ' Text that fails to parse is kept as it is.
                        If colonneGrille = 17 Or colonneGrille = 23 Then
                            If Valeur.Length > 6 Then
                                Try
                                    Dim d As Date = DateTime.Parse(Valeur)
                                    Valeur = d.ToString("dd/MM/yyyy")
                                Catch ex As Exception
                                End Try
                            End If
                        End If

                        objSheet.getCellByPosition(colonneFeuille, i + 1 + ligneEntete).SetString(Valeur)
                        objSheet.getCellByPosition(colonneFeuille, i + 1 + ligneEntete).tableBorder = oTableBorder

                        colonneFeuille = colonneFeuille + 1
                    End If
                Next
            Next

            For z = 0 To MonnaieDataGridView.Columns.Count - 1

                objSheet.Columns(z).OptimalWidth = True

            Next


            ' TEXP is set to "O" only when every cell was written without error.
            SaveSetting("Ulong", "ListItem", "TEXP", "O")


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Erreur")
        End Try


    End Sub

    ''' <summary>
    ''' This one handler serves both the main menu item and DeplacerTSMenu.
    ''' </summary>
    Private Sub RenuméroterLaFicheToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RenuméroterLaFicheToolStripMenuItem.Click, DeplacerTSMenu.Click
        RenumFiche.ShowDialog()
    End Sub

    Private Sub ToutRenuméroterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ToutRenuméroterToolStripMenuItem.Click
        Renumerotation.ShowDialog()
    End Sub

    Private Sub CopierDansLaBibliothèqueCouranteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopierDansLaBibliothèqueCouranteToolStripMenuItem.Click, DupliquerTSMenu.Click
        copier_fiche()
    End Sub

    Private Sub DéplacerDansUneAutreVidéothèqueToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DéplacerDansUneAutreVidéothèqueToolStripMenuItem.Click
        CopierVersAutreBiblio.ShowDialog()
    End Sub


    ''' <summary>
    ''' Tries three ways to open a link in turn: the shell's default handler, then "chrome", then
    ''' ShellExecute. A report is sent when the chrome fallback succeeds, or when ShellExecute
    ''' itself throws. In that second case the report carries the outer exception's message.
    ''' </summary>
    Public Sub LancerPageWeb3(lien As String)
        Try
            Try
                Process.Start(lien)
            Catch ex1 As Exception
                Process.Start("chrome", lien)
                EnvoyerPHP2("ERREUR-LancerPageWeb3-1", ex1.Message)
            End Try
        Catch ex As Exception
            Try
                ShellExecute(0&, "Open", lien, "", "", 1)
            Catch ex2 As Exception
                EnvoyerPHP2("ERREUR-LancerPageWeb3-2", ex.Message)
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Returns the executable path of the default web browser, or "" when the platform is not
    ''' recognized, a registry value is missing, or the file does not exist.
    ''' </summary>
    Public Function GetDefaultBrowserPath() As String

        Dim chemin As String = ""
        Dim platform As String = getOSPlatForm2()

        If platform = "Vista" Or platform = "Seven" Or platform = "W8" Or platform = "W10" Then
            Try
                'Lecture de la base de registre pour trouver le chemin alternatif
                Dim KeyValue As String
                ' From Vista on, the user's ProgId from UserChoice leads to that ProgId's open
                ' command under HKEY_CLASSES_ROOT.
                KeyValue = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\Shell\Associations\UrlAssociations\http\UserChoice", "Progid", Nothing)

                If KeyValue IsNot Nothing Then
                    chemin = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\" & KeyValue & "\shell\open\command", "", Nothing)
                End If

                ' Element 1 is the text between the first pair of double quotes. An unquoted or
                ' empty command has no element 1, so it throws and the Catch returns "".
                chemin = Split(chemin, ChrW(34), -1, vbBinaryCompare)(1) 'car = "C:\Program Files (x86)\Internet Explorer\iexplore.exe" -- ChrW(34) = "

                If My.Computer.FileSystem.FileExists(chemin) Then
                    'OK
                Else
                    chemin = ""
                End If
            Catch ex As Exception
                chemin = ""
            End Try

        ElseIf platform = "XP" Then
            Try
                'Lecture de la base de registre pour trouver le chemin alternatif
                chemin = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\http\shell\open\command", "", Nothing)
                chemin = Split(chemin, ChrW(34), -1, vbBinaryCompare)(1)

                If My.Computer.FileSystem.FileExists(chemin) Then
                    'OK
                Else
                    chemin = ""
                End If

            Catch ex As Exception
                chemin = ""
            End Try
        Else
            chemin = ""
        End If

        Return chemin

    End Function


End Class
