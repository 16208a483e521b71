' Stand-in for Excel's COM interop (Microsoft.Office.Interop.Excel): a worksheet held in memory
' as a dictionary of (row, column) -> value and format, and the ranges, fonts, borders and
' pictures reached from it.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Drawing
Imports System.IO
Imports Microsoft.Office.Core

Namespace Global.Microsoft.Office.Interop.Excel

    ''' <summary>One sheet. Rows and columns are numbered from 1.</summary>
    Public Class Worksheet
        Friend Const DerniereLigne As Integer = 1048576
        Friend Const DerniereColonne As Integer = 16384
        Friend Const LargeurParDefaut As Double = 8.43   ' characters
        Friend Const HauteurParDefaut As Double = 15     ' points

        Friend ReadOnly Cellules As New Dictionary(Of Long, DonneeCellule)
        Friend ReadOnly Largeurs As New Dictionary(Of Integer, Double)
        Friend ReadOnly Hauteurs As New Dictionary(Of Integer, Double)
        Friend ReadOnly Fusions As New List(Of Range)
        ''' <summary>Goes up at each change, so that the window knows when to redraw.</summary>
        Friend Version As Integer

        Friend Sub New(nom As String)
            Name = nom
            Shapes = New Shapes(Me)
        End Sub

        Public Property Name As String
        Public ReadOnly Property Shapes As Shapes

        ''' <summary>All cells; Cells(row, column), or Cells(n) counted along the rows.</summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, DerniereLigne, DerniereColonne, SorteDePlage.Cellules)
            End Get
        End Property

        ''' <summary>Rows(n) is the whole row n.</summary>
        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Me, 1, 1, DerniereLigne, DerniereColonne, SorteDePlage.Lignes)
            End Get
        End Property

        ''' <summary>Columns(n) is the whole column n.</summary>
        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, DerniereLigne, DerniereColonne, SorteDePlage.Colonnes)
            End Get
        End Property

        ''' <summary>Range("A1:G1"), Range("B2"), or the block between two cells or addresses.</summary>
        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                Dim a = Zone(Cell1)
                Dim b = If(Cell2 Is Nothing, a, Zone(Cell2))
                Return New Range(Me, Math.Min(a(0), b(0)), Math.Min(a(1), b(1)), Math.Max(a(2), b(2)), Math.Max(a(3), b(3)), SorteDePlage.Cellules)
            End Get
        End Property

        ''' <summary>{first row, first column, last row, last column} of an address or a range.</summary>
        Private Function Zone(reference As Object) As Integer()
            Dim plage = TryCast(reference, Range)
            If plage IsNot Nothing Then Return {plage.R1, plage.C1, plage.R2, plage.C2}
            Dim parties = Convert.ToString(reference).Replace("$", "").Split(":"c)
            Dim debut = Adresse(parties(0), True)
            Dim fin = Adresse(parties(parties.Length - 1), False)
            Return {debut(0), debut(1), fin(0), fin(1)}
        End Function

        ''' <summary>"B3" -> {3, 2}; "B" is the whole column, "3" the whole row.</summary>
        Private Shared Function Adresse(texte As String, debut As Boolean) As Integer()
            Dim colonne = 0, ligne = 0, i = 0
            texte = texte.Trim().ToUpperInvariant()
            While i < texte.Length AndAlso Char.IsLetter(texte(i))
                colonne = colonne * 26 + (AscW(texte(i)) - AscW("A"c) + 1)
                i += 1
            End While
            If i < texte.Length AndAlso Not Integer.TryParse(texte.Substring(i), ligne) Then
                Throw New ArgumentException("Adresse non valide : " & texte)
            End If
            If colonne = 0 AndAlso ligne = 0 Then Throw New ArgumentException("Adresse non valide : " & texte)
            If colonne = 0 Then colonne = If(debut, 1, DerniereColonne)
            If ligne = 0 Then ligne = If(debut, 1, DerniereLigne)
            Return {ligne, colonne}
        End Function

        Friend Shared Function Cle(ligne As Integer, colonne As Integer) As Long
            Return CLng(ligne) * 100000L + colonne
        End Function

        ''' <summary>The data of one cell; Nothing for an empty cell unless creer is True.</summary>
        Friend Function Donnee(ligne As Integer, colonne As Integer, creer As Boolean) As DonneeCellule
            Dim d As DonneeCellule = Nothing
            If Not Cellules.TryGetValue(Cle(ligne, colonne), d) AndAlso creer Then
                d = New DonneeCellule()
                Cellules(Cle(ligne, colonne)) = d
            End If
            Return d
        End Function

        Friend Function LargeurCaracteres(colonne As Integer) As Double
            Dim l As Double
            Return If(Largeurs.TryGetValue(colonne, l), l, LargeurParDefaut)
        End Function

        ''' <summary>Width in points: a column of 8.43 characters is 64 pixels, 48 points.</summary>
        Friend Function LargeurPoints(colonne As Integer) As Double
            Return (LargeurCaracteres(colonne) * 7 + 5) * 0.75
        End Function

        Friend Function HauteurPoints(ligne As Integer) As Double
            Dim h As Double
            Return If(Hauteurs.TryGetValue(ligne, h), h, HauteurParDefaut)
        End Function
    End Class

    ''' <summary>What one cell holds.</summary>
    Friend Class DonneeCellule
        Public Valeur As Object
        Public Gras As Boolean
        Public CouleurTexte As Integer?
        Public CouleurFond As Integer?
        Public Alignement As Object
        Public ReadOnly Bordures As New Dictionary(Of XlBordersIndex, Object)
    End Class

    Friend Enum SorteDePlage
        Cellules
        Lignes
        Colonnes
    End Enum

    ''' <summary>A block of cells, from (R1, C1) to (R2, C2). What it does to its cells is written
    ''' into the sheet; what it reads comes from its top-left cell.</summary>
    Public Class Range
        Friend ReadOnly Feuille As Worksheet
        Friend ReadOnly R1, C1, R2, C2 As Integer
        Private ReadOnly _sorte As SorteDePlage

        Friend Sub New(feuille As Worksheet, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer, sorte As SorteDePlage)
            If r1 < 1 OrElse c1 < 1 OrElse r2 > Worksheet.DerniereLigne OrElse c2 > Worksheet.DerniereColonne Then
                Throw New System.Runtime.InteropServices.COMException("Référence de cellule hors de la feuille")
            End If
            Me.Feuille = feuille
            Me.R1 = r1 : Me.C1 = c1 : Me.R2 = r2 : Me.C2 = c2
            _sorte = sorte
        End Sub

        ''' <summary>Item(row, column) is a cell counted from the top-left corner. With one index,
        ''' it is the n-th row of Rows, the n-th column of Columns, else the n-th cell along the rows.</summary>
        Default Public ReadOnly Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Dim n = Convert.ToInt32(RowIndex)
                If ColumnIndex IsNot Nothing Then
                    Dim l = R1 + n - 1, c = C1 + Convert.ToInt32(ColumnIndex) - 1
                    Return New Range(Feuille, l, c, l, c, SorteDePlage.Cellules)
                End If
                Select Case _sorte
                    Case SorteDePlage.Lignes
                        Return New Range(Feuille, R1 + n - 1, C1, R1 + n - 1, C2, SorteDePlage.Lignes)
                    Case SorteDePlage.Colonnes
                        Return New Range(Feuille, R1, C1 + n - 1, R2, C1 + n - 1, SorteDePlage.Colonnes)
                    Case Else
                        Dim largeur = C2 - C1 + 1
                        Dim l = R1 + (n - 1) \ largeur, c = C1 + (n - 1) Mod largeur
                        Return New Range(Feuille, l, c, l, c, SorteDePlage.Cellules)
                End Select
            End Get
        End Property

        ''' <summary>The top-left cell's value; setting it fills the whole range.</summary>
        Public Property Value As Object
            Get
                Dim d = Feuille.Donnee(R1, C1, False)
                Return If(d Is Nothing, Nothing, d.Valeur)
            End Get
            Set(v As Object)
                PourChaqueCellule(Sub(d) d.Valeur = v)
            End Set
        End Property

        Public ReadOnly Property Font As Font
            Get
                Return New Font(Me)
            End Get
        End Property

        Public ReadOnly Property Interior As Interior
            Get
                Return New Interior(Me)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return New Borders(Me)
            End Get
        End Property

        Public Property HorizontalAlignment As Object
            Get
                Dim d = Feuille.Donnee(R1, C1, False)
                Return If(d Is Nothing, Nothing, d.Alignement)
            End Get
            Set(v As Object)
                Dim valeur = SansEnum(v)
                PourChaqueCellule(Sub(d) d.Alignement = valeur)
            End Set
        End Property

        ''' <summary>Distance in points from the left edge of the sheet.</summary>
        Public ReadOnly Property Left As Double
            Get
                Dim x As Double = 0
                For c = 1 To C1 - 1
                    x += Feuille.LargeurPoints(c)
                Next
                Return x
            End Get
        End Property

        ''' <summary>Distance in points from the top of the sheet.</summary>
        Public ReadOnly Property Top As Double
            Get
                Dim y As Double = 0
                For l = 1 To R1 - 1
                    y += Feuille.HauteurPoints(l)
                Next
                Return y
            End Get
        End Property

        ''' <summary>Width of the columns, in characters.</summary>
        Public Property ColumnWidth As Object
            Get
                Return Feuille.LargeurCaracteres(C1)
            End Get
            Set(v As Object)
                For c = C1 To C2
                    Feuille.Largeurs(c) = Convert.ToDouble(v)
                Next
                Feuille.Version += 1
            End Set
        End Property

        ''' <summary>Height of the rows, in points.</summary>
        Public Property RowHeight As Object
            Get
                Return Feuille.HauteurPoints(R1)
            End Get
            Set(v As Object)
                For l = R1 To R2
                    Feuille.Hauteurs(l) = Convert.ToDouble(v)
                Next
                Feuille.Version += 1
            End Set
        End Property

        Public Function [Select]() As Object
            Return True
        End Function

        ''' <summary>Makes the range one cell (or, with Across, one cell per row).</summary>
        Public Function Merge(Optional Across As Object = Nothing) As Object
            If Across IsNot Nothing AndAlso Convert.ToBoolean(Across) Then
                For l = R1 To R2
                    Feuille.Fusions.Add(New Range(Feuille, l, C1, l, C2, SorteDePlage.Cellules))
                Next
            Else
                Feuille.Fusions.Add(Me)
            End If
            Feuille.Version += 1
            Return True
        End Function

        ''' <summary>Sets each column that holds text to the width of its longest text. Cells
        ''' merged across columns are left out, as Excel does.</summary>
        Public Function AutoFit() As Object
            Dim plusLong As New Dictionary(Of Integer, Integer)
            For Each paire In Feuille.Cellules
                Dim l = CInt(paire.Key \ 100000L), c = CInt(paire.Key Mod 100000L)
                If l < R1 OrElse l > R2 OrElse c < C1 OrElse c > C2 OrElse paire.Value.Valeur Is Nothing Then Continue For
                If Feuille.Fusions.Exists(Function(f) f.C2 > f.C1 AndAlso l >= f.R1 AndAlso l <= f.R2 AndAlso c >= f.C1 AndAlso c <= f.C2) Then Continue For
                Dim longueur = Convert.ToString(paire.Value.Valeur).Length
                Dim avant As Integer
                If Not plusLong.TryGetValue(c, avant) OrElse longueur > avant Then plusLong(c) = longueur
            Next
            For Each paire In plusLong
                Feuille.Largeurs(paire.Key) = Math.Max(1, paire.Value * 1.1 + 1)
            Next
            Feuille.Version += 1
            Return True
        End Function

        ''' <summary>Runs the action on every cell of the range; on a very large range (a whole
        ''' row or column), only on the cells that already hold something.</summary>
        Friend Sub PourChaqueCellule(action As Action(Of DonneeCellule))
            If CLng(R2 - R1 + 1) * (C2 - C1 + 1) > 100000 Then
                For Each paire In Feuille.Cellules
                    Dim l = CInt(paire.Key \ 100000L), c = CInt(paire.Key Mod 100000L)
                    If l >= R1 AndAlso l <= R2 AndAlso c >= C1 AndAlso c <= C2 Then action(paire.Value)
                Next
            Else
                For l = R1 To R2
                    For c = C1 To C2
                        action(Feuille.Donnee(l, c, True))
                    Next
                Next
            End If
            Feuille.Version += 1
        End Sub

        ''' <summary>An enumeration value is kept as the number, which is what Excel gives back.</summary>
        Friend Shared Function SansEnum(v As Object) As Object
            Return If(TypeOf v Is [Enum], Convert.ToInt32(v), v)
        End Function

        Friend Function Premiere() As DonneeCellule
            Return Feuille.Donnee(R1, C1, False)
        End Function
    End Class

    Public Class Font
        Private ReadOnly _plage As Range

        Friend Sub New(plage As Range)
            _plage = plage
        End Sub

        Public Property Bold As Object
            Get
                Dim d = _plage.Premiere()
                Return d IsNot Nothing AndAlso d.Gras
            End Get
            Set(v As Object)
                _plage.PourChaqueCellule(Sub(d) d.Gras = Convert.ToBoolean(v))
            End Set
        End Property

        ''' <summary>An OLE colour (0x00BBGGRR), as ColorTranslator.ToOle gives.</summary>
        Public Property Color As Object
            Get
                Dim d = _plage.Premiere()
                Return If(d Is Nothing OrElse Not d.CouleurTexte.HasValue, 0, d.CouleurTexte.Value)
            End Get
            Set(v As Object)
                _plage.PourChaqueCellule(Sub(d) d.CouleurTexte = Convert.ToInt32(v))
            End Set
        End Property
    End Class

    Public Class Interior
        Private ReadOnly _plage As Range

        Friend Sub New(plage As Range)
            _plage = plage
        End Sub

        ''' <summary>An OLE colour (0x00BBGGRR); white when none was set.</summary>
        Public Property Color As Object
            Get
                Dim d = _plage.Premiere()
                Return If(d Is Nothing OrElse Not d.CouleurFond.HasValue, &HFFFFFF, d.CouleurFond.Value)
            End Get
            Set(v As Object)
                _plage.PourChaqueCellule(Sub(d) d.CouleurFond = Convert.ToInt32(v))
            End Set
        End Property
    End Class

    ''' <summary>The borders of a range; Borders(XlBordersIndex) is one edge.</summary>
    Public Class Borders
        Private ReadOnly _plage As Range

        Friend Sub New(plage As Range)
            _plage = plage
        End Sub

        Default Public ReadOnly Property Item(Index As XlBordersIndex) As Border
            Get
                Return New Border(_plage, Index)
            End Get
        End Property
    End Class

    Public Class Border
        Private ReadOnly _plage As Range
        Private ReadOnly _cote As XlBordersIndex

        Friend Sub New(plage As Range, cote As XlBordersIndex)
            _plage = plage
            _cote = cote
        End Sub

        ''' <summary>Set on the cells along that edge of the range (inside borders: on every cell).</summary>
        Public Property LineStyle As Object
            Get
                Dim d = _plage.Premiere()
                Dim v As Object = Nothing
                If d IsNot Nothing AndAlso d.Bordures.TryGetValue(_cote, v) Then Return v
                Return CInt(XlLineStyle.xlLineStyleNone)
            End Get
            Set(v As Object)
                Dim p = _plage, cible = _plage
                Select Case _cote
                    Case XlBordersIndex.xlEdgeLeft : cible = New Range(p.Feuille, p.R1, p.C1, p.R2, p.C1, SorteDePlage.Cellules)
                    Case XlBordersIndex.xlEdgeRight : cible = New Range(p.Feuille, p.R1, p.C2, p.R2, p.C2, SorteDePlage.Cellules)
                    Case XlBordersIndex.xlEdgeTop : cible = New Range(p.Feuille, p.R1, p.C1, p.R1, p.C2, SorteDePlage.Cellules)
                    Case XlBordersIndex.xlEdgeBottom : cible = New Range(p.Feuille, p.R2, p.C1, p.R2, p.C2, SorteDePlage.Cellules)
                End Select
                Dim valeur = Range.SansEnum(v)
                cible.PourChaqueCellule(Sub(d) d.Bordures(_cote) = valeur)
            End Set
        End Property
    End Class

    ''' <summary>The pictures laid over a sheet.</summary>
    Public Class Shapes
        Private ReadOnly _feuille As Worksheet
        Friend ReadOnly Liste As New List(Of Shape)

        Friend Sub New(feuille As Worksheet)
            _feuille = feuille
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property

        ''' <summary>Places a picture file at (Left, Top), in points. The file is read at once;
        ''' a missing or unreadable file throws, as in Excel.</summary>
        Public Function AddPicture(Filename As String, LinkToFile As MsoTriState, SaveWithDocument As MsoTriState, Left As Single, Top As Single, Width As Single, Height As Single) As Shape
            If Not File.Exists(Filename) Then
                Throw New FileNotFoundException("Image introuvable : " & Filename, Filename)
            End If
            Dim image As Image
            Using flux As New MemoryStream(File.ReadAllBytes(Filename))
                image = New Bitmap(flux)
            End Using
            Dim forme As New Shape With {.Name = "Image " & (Liste.Count + 1), .Left = Left, .Top = Top, .Width = Width, .Height = Height, .Image = image}
            Liste.Add(forme)
            _feuille.Version += 1
            Return forme
        End Function
    End Class

    Public Class Shape
        Public Property Name As String
        Public Property Left As Single
        Public Property Top As Single
        Public Property Width As Single
        Public Property Height As Single
        Friend Image As Image
    End Class

End Namespace
