' Stand-in for OpenOffice Calc reached through COM: reading a spreadsheet file into a document.
' An .ods file is read from the content.xml inside its zip; an .xlsx file through ClosedXML.
' Each cell keeps the text Calc would show for it.
Option Strict On
Option Explicit On

Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Xml.Linq

Namespace TableurCom

    Friend Module LectureClasseur
        ''' <summary>Repeated rows or cells that hold text are copied at most this many times;
        ''' empty ones only move the position on.</summary>
        Private Const RepetitionsMax As Integer = 1000

        Private ReadOnly Office As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:office:1.0"
        Private ReadOnly Table As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:table:1.0"
        Private ReadOnly TextNs As XNamespace = "urn:oasis:names:tc:opendocument:xmlns:text:1.0"

        ''' <summary>Reads the file, whatever its extension, by what the zip holds. A missing file
        ''' or one that is neither kind of spreadsheet throws.</summary>
        Friend Function Charger(chemin As String) As SpreadsheetDocument
            If Not File.Exists(chemin) Then Throw New COMException("Fichier introuvable : " & chemin)
            Dim document As New SpreadsheetDocument(Path.GetFileName(chemin))
            Dim sorte As String = Nothing
            Try
                Using zip = ZipFile.OpenRead(chemin)
                    Dim contenu = zip.GetEntry("content.xml")
                    If contenu IsNot Nothing Then
                        Using flux = contenu.Open()
                            LireOds(XDocument.Load(flux), document)
                        End Using
                        sorte = "ods"
                    ElseIf zip.GetEntry("xl/workbook.xml") IsNot Nothing Then
                        sorte = "xlsx"
                    End If
                End Using
                If sorte = "xlsx" Then LireXlsx(chemin, document)
            Catch ex As Exception
                Throw New COMException("Format de fichier non pris en charge : " & chemin, ex)
            End Try
            If sorte Is Nothing OrElse document.Feuilles.getCount() = 0 Then
                Throw New COMException("Ce fichier n'est pas une feuille de calcul : " & chemin)
            End If
            Return document
        End Function

        Private Sub LireXlsx(chemin As String, document As SpreadsheetDocument)
            Using classeur As New ClosedXML.Excel.XLWorkbook(chemin)
                For Each source In classeur.Worksheets
                    Dim feuille = document.Feuilles.Ajouter(source.Name)
                    For Each cellule In source.CellsUsed()
                        ' Formats 14 and 22 are the system's short date (and time), shown by Calc
                        ' in the user's language; ClosedXML would write them as m/d/yyyy.
                        Dim texte As String
                        Dim format = cellule.Style.NumberFormat.NumberFormatId
                        If cellule.Value.IsDateTime AndAlso (format = 14 OrElse format = 22) Then
                            Dim d = cellule.Value.GetDateTime()
                            texte = If(format = 14, d.ToShortDateString(), d.ToShortDateString() & " " & d.ToShortTimeString())
                        Else
                            texte = cellule.GetFormattedString()
                        End If
                        feuille.Cellule(cellule.Address.ColumnNumber - 1, cellule.Address.RowNumber - 1, True).Texte = texte
                    Next
                Next
            End Using
        End Sub

        Private Sub LireOds(contenu As XDocument, document As SpreadsheetDocument)
            For Each tableau In contenu.Descendants(Table + "table")
                Dim feuille = document.Feuilles.Ajouter(If(CStr(tableau.Attribute(Table + "name")), "Feuille" & (document.Feuilles.getCount() + 1)))
                Dim ligne = 0
                ' Rows may sit inside table:table-header-rows or table:table-row-group.
                For Each rangee In tableau.Descendants(Table + "table-row")
                    If rangee.Ancestors(Table + "table").First() IsNot tableau Then Continue For
                    Dim repetitionLignes = Repetition(rangee, "number-rows-repeated")
                    Dim textes As New List(Of KeyValuePair(Of Integer, String))
                    Dim colonne = 0
                    For Each cellule In rangee.Elements()
                        If cellule.Name <> Table + "table-cell" AndAlso cellule.Name <> Table + "covered-table-cell" Then Continue For
                        Dim repetitionColonnes = Repetition(cellule, "number-columns-repeated")
                        Dim texte = TexteCellule(cellule)
                        If texte <> "" Then
                            For k = 0 To Math.Min(repetitionColonnes, RepetitionsMax) - 1
                                textes.Add(New KeyValuePair(Of Integer, String)(colonne + k, texte))
                            Next
                        End If
                        colonne += repetitionColonnes
                    Next
                    If textes.Count > 0 Then
                        For k = 0 To Math.Min(repetitionLignes, RepetitionsMax) - 1
                            For Each t In textes
                                If t.Key < Spreadsheet.Colonnes AndAlso ligne + k < Spreadsheet.Lignes Then
                                    feuille.Cellule(t.Key, ligne + k, True).Texte = t.Value
                                End If
                            Next
                        Next
                    End If
                    ligne += repetitionLignes
                Next
            Next
        End Sub

        Private Function Repetition(element As XElement, nom As String) As Integer
            Dim n As Integer
            If Integer.TryParse(CStr(element.Attribute(Table + nom)), n) AndAlso n > 0 Then Return n
            Return 1
        End Function

        ''' <summary>The cell's paragraphs joined by line feeds; without any, its stored value.</summary>
        Private Function TexteCellule(cellule As XElement) As String
            Dim paragraphes = cellule.Elements(TextNs + "p").ToList()
            If paragraphes.Count = 0 Then
                For Each nom In {"string-value", "value", "date-value", "time-value", "boolean-value"}
                    Dim a = cellule.Attribute(Office + nom)
                    If a IsNot Nothing Then Return a.Value
                Next
                Return ""
            End If
            Return String.Join(vbLf, paragraphes.Select(Function(p) TexteParagraphe(p)))
        End Function

        ''' <summary>Text of a paragraph: text:s is spaces (text:c of them), text:tab a tab,
        ''' text:line-break a line feed; spans and links give their text; notes are left out.</summary>
        Private Function TexteParagraphe(element As XElement) As String
            Dim sb As New StringBuilder()
            For Each noeud In element.Nodes()
                Dim texte = TryCast(noeud, XText)
                If texte IsNot Nothing Then
                    sb.Append(texte.Value)
                    Continue For
                End If
                Dim enfant = TryCast(noeud, XElement)
                If enfant Is Nothing Then Continue For
                If enfant.Name = TextNs + "s" Then
                    Dim n As Integer
                    If Not Integer.TryParse(CStr(enfant.Attribute(TextNs + "c")), n) Then n = 1
                    sb.Append(" "c, n)
                ElseIf enfant.Name = TextNs + "tab" Then
                    sb.Append(vbTab)
                ElseIf enfant.Name = TextNs + "line-break" Then
                    sb.Append(vbLf)
                ElseIf enfant.Name <> Office + "annotation" AndAlso enfant.Name <> TextNs + "note" Then
                    sb.Append(TexteParagraphe(enfant))
                End If
            Next
            Return sb.ToString()
        End Function
    End Module

End Namespace
