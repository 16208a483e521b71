' Stand-in for OpenOffice Calc reached through COM: a spreadsheet document held in memory, its
' sheets, cells, cell ranges and columns, and the controller/frame/window chain that shows or
' hides it. Cells are addressed (column, row) from 0, as in Calc.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports System.Runtime.InteropServices

Namespace TableurCom

    Public Class SpreadsheetDocument
        Friend ReadOnly Feuilles As New Spreadsheets()
        Friend ReadOnly Titre As String
        Friend ReadOnly Fenetre As ContainerWindow
        Private ReadOnly _controleur As Controller

        Friend Sub New(titre As String)
            Me.Titre = titre
            Fenetre = New ContainerWindow(Me)
            _controleur = New Controller(New Frame(Fenetre))
        End Sub

        Public ReadOnly Property Sheets As Spreadsheets
            Get
                Return Feuilles
            End Get
        End Property

        Public Function getSheets() As Spreadsheets
            Return Feuilles
        End Function

        Public ReadOnly Property CurrentController As Controller
            Get
                Return _controleur
            End Get
        End Property

        Public Function getCurrentController() As Controller
            Return _controleur
        End Function

        ''' <summary>Closes the document and its window, without saving.</summary>
        Public Sub close(DeliverOwnership As Boolean)
            ' DeliverOwnership is ignored and nothing can refuse the close here, unlike Calc,
            ' where a close listener may veto it with CloseVetoException and the flag then hands
            ' that listener ownership of the document.
            Fenetre.Fermer()
        End Sub

        Public Sub dispose()
            Fenetre.Fermer()
        End Sub
    End Class

    Public Class Controller
        Friend Sub New(cadre As Frame)
            Me.Frame = cadre
        End Sub

        Public ReadOnly Property Frame As Frame
    End Class

    Public Class Frame
        Friend Sub New(fenetre As ContainerWindow)
            ContainerWindow = fenetre
        End Sub

        Public ReadOnly Property ContainerWindow As ContainerWindow
    End Class

    ''' <summary>The document's window, made only when it is to be seen.</summary>
    Public Class ContainerWindow
        Private ReadOnly _document As SpreadsheetDocument
        Private _visible As Boolean
        Private _fenetre As FenetreCalc

        Friend Sub New(document As SpreadsheetDocument)
            _document = document
        End Sub

        Public Sub setVisible(Visible As Boolean)
            _visible = Visible
            If Visible Then
                If _fenetre Is Nothing OrElse _fenetre.IsDisposed Then _fenetre = New FenetreCalc(_document)
                _fenetre.Show()
            ElseIf _fenetre IsNot Nothing AndAlso Not _fenetre.IsDisposed Then
                _fenetre.Hide()
            End If
        End Sub

        ''' <summary>Visible now, shown at the next pass of the message loop if still visible then,
        ''' so that a document hidden right after loading never flashes on screen.</summary>
        Friend Sub MontrerBientot()
            _visible = True
            Dim minuterie As New System.Windows.Forms.Timer() With {.Interval = 1}
            AddHandler minuterie.Tick,
                Sub()
                    minuterie.Stop()
                    minuterie.Dispose()
                    If _visible Then setVisible(True)
                End Sub
            minuterie.Start()
        End Sub

        Friend Sub Fermer()
            _visible = False
            If _fenetre IsNot Nothing AndAlso Not _fenetre.IsDisposed Then _fenetre.Close()
            _fenetre = Nothing
        End Sub
    End Class

    ''' <summary>The sheets of a document, numbered from 0.</summary>
    Public Class Spreadsheets
        Friend ReadOnly Liste As New List(Of Spreadsheet)

        Public Function getByIndex(Index As Integer) As Object
            If Index < 0 OrElse Index >= Liste.Count Then Throw New COMException("Index de feuille hors limites : " & Index)
            Return Liste(Index)
        End Function

        Public Function getByName(Name As String) As Object
            Dim feuille = Liste.Find(Function(f) f.Name = Name)
            If feuille Is Nothing Then Throw New COMException("Feuille introuvable : " & Name)
            Return feuille
        End Function

        Public Function getCount() As Integer
            Return Liste.Count
        End Function

        Friend Function Ajouter(nom As String) As Spreadsheet
            Dim feuille As New Spreadsheet(nom)
            Liste.Add(feuille)
            Return feuille
        End Function
    End Class

    ''' <summary>One sheet: a dictionary of (row, column) -> text and properties.</summary>
    Public Class Spreadsheet
        Friend Const Colonnes As Integer = 16384
        Friend Const Lignes As Integer = 1048576

        Friend ReadOnly Cellules As New Dictionary(Of Long, CelluleCalc)
        Friend ReadOnly Fusions As New List(Of SheetCellRange)
        Friend ReadOnly LargeurOptimale As New HashSet(Of Integer)
        ''' <summary>Goes up at each change, so that the window knows when to redraw.</summary>
        Friend Version As Integer

        Friend Sub New(nom As String)
            Name = nom
        End Sub

        Public Property Name As String

        Public Function getCellByPosition(Column As Integer, Row As Integer) As Object
            Return New SheetCellRange(Me, Column, Row, Column, Row)
        End Function

        ''' <summary>"A1:G1", "B3" or "$A$1:$D$1".</summary>
        Public Function getCellRangeByName(Range As String) As Object
            Dim parties = Range.Replace("$", "").Split(":"c)
            Dim debut = Position(parties(0))
            Dim fin = Position(parties(parties.Length - 1))
            Return New SheetCellRange(Me, Math.Min(debut(0), fin(0)), Math.Min(debut(1), fin(1)), Math.Max(debut(0), fin(0)), Math.Max(debut(1), fin(1)))
        End Function

        ''' <summary>"B3" -> {1, 2} (column, row, from 0).</summary>
        Private Shared Function Position(adresse As String) As Integer()
            Dim texte = adresse.Trim().ToUpperInvariant()
            Dim colonne = 0, i = 0, ligne As Integer
            While i < texte.Length AndAlso Char.IsLetter(texte(i))
                colonne = colonne * 26 + (AscW(texte(i)) - AscW("A"c) + 1)
                i += 1
            End While
            If colonne = 0 OrElse Not Integer.TryParse(texte.Substring(i), ligne) OrElse ligne < 1 Then
                Throw New COMException("Nom de plage non valide : " & adresse)
            End If
            Return {colonne - 1, ligne - 1}
        End Function

        Public ReadOnly Property Columns As TableColumns
            Get
                Return New TableColumns(Me)
            End Get
        End Property

        Public Function getColumns() As TableColumns
            Return New TableColumns(Me)
        End Function

        Friend Shared Function Cle(colonne As Integer, ligne As Integer) As Long
            Return CLng(ligne) * 100000L + colonne
        End Function

        Friend Function Cellule(colonne As Integer, ligne As Integer, creer As Boolean) As CelluleCalc
            Dim c As CelluleCalc = Nothing
            If Not Cellules.TryGetValue(Cle(colonne, ligne), c) AndAlso creer Then
                c = New CelluleCalc()
                Cellules(Cle(colonne, ligne)) = c
            End If
            Return c
        End Function
    End Class

    ''' <summary>What one cell holds: its text and its properties (CharWeight, CharColor,
    ''' CellBackColor, TableBorder...).</summary>
    Friend Class CelluleCalc
        Public Texte As String = ""
        Public ReadOnly Proprietes As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    End Class

    ''' <summary>A cell (when one column by one row) or a block of cells. Writing applies to every
    ''' cell of the block; reading comes from its top-left cell.</summary>
    Public Class SheetCellRange
        Friend ReadOnly Feuille As Spreadsheet
        Friend ReadOnly Col1, Lig1, Col2, Lig2 As Integer

        Friend Sub New(feuille As Spreadsheet, col1 As Integer, lig1 As Integer, col2 As Integer, lig2 As Integer)
            If col1 < 0 OrElse lig1 < 0 OrElse col2 >= Spreadsheet.Colonnes OrElse lig2 >= Spreadsheet.Lignes Then
                Throw New COMException("Position de cellule hors de la feuille")
            End If
            Me.Feuille = feuille
            Me.Col1 = col1 : Me.Lig1 = lig1 : Me.Col2 = col2 : Me.Lig2 = lig2
        End Sub

        ''' <summary>The text shown in the cell ("" when empty).</summary>
        Public Property [String] As String
            Get
                Dim c = Feuille.Cellule(Col1, Lig1, False)
                Return If(c Is Nothing, "", c.Texte)
            End Get
            Set(value As String)
                PourChaqueCellule(Sub(c) c.Texte = If(value, ""))
            End Set
        End Property

        Public Sub setString(aString As String)
            [String] = aString
        End Sub

        Public Function getString() As String
            Return [String]
        End Function

        ''' <summary>Font weight: 100 normal, 150 bold.</summary>
        Public Property CharWeight As Single
            Get
                Return Convert.ToSingle(If(getPropertyValue("CharWeight"), 100.0F))
            End Get
            Set(value As Single)
                setPropertyValue("CharWeight", value)
            End Set
        End Property

        Public Property TableBorder As TableBorder
            Get
                Return TryCast(getPropertyValue("TableBorder"), TableBorder)
            End Get
            Set(value As TableBorder)
                setPropertyValue("TableBorder", value)
            End Set
        End Property

        ''' <summary>
        ''' Any property name is stored, even one Calc does not know, unlike Calc, which throws
        ''' UnknownPropertyException for a name the cell or range does not have.
        ''' </summary>
        Public Sub setPropertyValue(aPropertyName As String, aValue As Object)
            Dim bordure = TryCast(aValue, TableBorder)
            PourChaqueCellule(Sub(c) c.Proprietes(aPropertyName) = If(bordure Is Nothing, aValue, bordure.Copie()))
        End Sub

        ''' <summary>The top-left cell's property, or Nothing when it was never set.</summary>
        Public Function getPropertyValue(PropertyName As String) As Object
            ' An unknown name gives Nothing here, unlike Calc, which throws
            ' UnknownPropertyException. A known property that was never set also gives Nothing,
            ' where Calc would return the cell's default value.
            Dim c = Feuille.Cellule(Col1, Lig1, False)
            Dim v As Object = Nothing
            If c IsNot Nothing AndAlso c.Proprietes.TryGetValue(PropertyName, v) Then Return v
            Return Nothing
        End Function

        ''' <summary>True joins the block into one cell; False splits it again.</summary>
        Public Sub merge(bMerge As Boolean)
            Feuille.Fusions.RemoveAll(Function(f) f.Col1 = Col1 AndAlso f.Lig1 = Lig1 AndAlso f.Col2 = Col2 AndAlso f.Lig2 = Lig2)
            If bMerge Then Feuille.Fusions.Add(Me)
            Feuille.Version += 1
        End Sub

        Private Sub PourChaqueCellule(action As Action(Of CelluleCalc))
            For l = Lig1 To Lig2
                For c = Col1 To Col2
                    action(Feuille.Cellule(c, l, True))
                Next
            Next
            Feuille.Version += 1
        End Sub
    End Class

    ''' <summary>The columns of a sheet, numbered from 0: Columns(i) or getByIndex(i).</summary>
    Public Class TableColumns
        Private ReadOnly _feuille As Spreadsheet

        Friend Sub New(feuille As Spreadsheet)
            _feuille = feuille
        End Sub

        Default Public ReadOnly Property Item(Index As Integer) As TableColumn
            Get
                Return getByIndex(Index)
            End Get
        End Property

        Public Function getByIndex(Index As Integer) As TableColumn
            If Index < 0 OrElse Index >= Spreadsheet.Colonnes Then Throw New COMException("Index de colonne hors limites : " & Index)
            Return New TableColumn(_feuille, Index)
        End Function

        Public Function getCount() As Integer
            Return Spreadsheet.Colonnes
        End Function
    End Class

    Public Class TableColumn
        Private ReadOnly _feuille As Spreadsheet
        Private ReadOnly _index As Integer

        Friend Sub New(feuille As Spreadsheet, index As Integer)
            _feuille = feuille
            _index = index
        End Sub

        ''' <summary>True makes the column as wide as its longest text.</summary>
        Public Property OptimalWidth As Boolean
            Get
                Return _feuille.LargeurOptimale.Contains(_index)
            End Get
            Set(value As Boolean)
                If value Then _feuille.LargeurOptimale.Add(_index) Else _feuille.LargeurOptimale.Remove(_index)
                _feuille.Version += 1
            End Set
        End Property
    End Class

End Namespace
