' Stand-in for OpenOffice Calc reached through COM: the plain window that shows a document's
' first sheet (cells with their weight and colours, merged title, optimal widths). It is not
' modal and redraws itself when the sheet changes.
Option Strict On
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms

Namespace TableurCom

    Friend Class FenetreCalc
        Inherits Form

        Private Const LargeurParDefaut As Integer = 85   ' pixels, Calc's 2.26 cm

        Private ReadOnly _document As SpreadsheetDocument
        Private ReadOnly _grille As New DataGridView()
        Private ReadOnly _minuterie As New System.Windows.Forms.Timer() With {.Interval = 300}
        Private _feuille As Spreadsheet
        Private _version As Integer = -1

        Friend Sub New(document As SpreadsheetDocument)
            _document = document
            Text = document.Titre & " - Classeur"
            Size = New Size(900, 600)
            StartPosition = FormStartPosition.CenterScreen
            With _grille
                .Dock = DockStyle.Fill
                ' The grid cannot be edited, unlike a Calc window, where the user may type into
                ' cells. What the window shows changes only through the sheet's own objects.
                .ReadOnly = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .RowHeadersWidth = 60
                .BackgroundColor = System.Drawing.Color.White
            End With
            Controls.Add(_grille)
            AddHandler _grille.Paint, AddressOf Dessiner
            AddHandler _minuterie.Tick, Sub() Rafraichir()
            _minuterie.Start()
            Rafraichir()
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            _minuterie.Stop()
            _minuterie.Dispose()
            MyBase.OnFormClosed(e)
        End Sub

        Private Sub Rafraichir()
            If _document.Feuilles.getCount() = 0 Then Return
            ' Only the first sheet is shown, with no sheet tabs, unlike Calc, which lets the user
            ' switch between every sheet of the document.
            Dim feuille = _document.Feuilles.Liste(0)
            If feuille Is _feuille AndAlso feuille.Version = _version Then Return
            _feuille = feuille
            _version = feuille.Version
            _grille.Rows.Clear()
            _grille.Columns.Clear()

            Dim colonnes = 1, lignes = 1
            For Each cle In feuille.Cellules.Keys
                lignes = Math.Max(lignes, CInt(cle \ 100000L) + 1)
                colonnes = Math.Max(colonnes, CInt(cle Mod 100000L) + 1)
            Next
            For Each f In feuille.Fusions
                colonnes = Math.Max(colonnes, Math.Min(f.Col2 + 1, 200))
            Next

            For c = 0 To colonnes - 1
                _grille.Columns.Add(New DataGridViewTextBoxColumn() With {.HeaderText = NomColonne(c), .Width = LargeurParDefaut, .SortMode = DataGridViewColumnSortMode.NotSortable})
            Next
            _grille.RowCount = lignes
            For l = 0 To lignes - 1
                _grille.Rows(l).HeaderCell.Value = (l + 1).ToString()
            Next

            For Each paire In feuille.Cellules
                Dim donnee = paire.Value
                Dim cellule = _grille.Rows(CInt(paire.Key \ 100000L)).Cells(CInt(paire.Key Mod 100000L))
                cellule.Value = donnee.Texte
                Dim v As Object = Nothing
                If donnee.Proprietes.TryGetValue("CharWeight", v) AndAlso Convert.ToSingle(v) >= 150 Then
                    cellule.Style.Font = New System.Drawing.Font(_grille.Font, FontStyle.Bold)
                End If
                If donnee.Proprietes.TryGetValue("CharColor", v) Then cellule.Style.ForeColor = Couleur(v)
                If donnee.Proprietes.TryGetValue("CellBackColor", v) AndAlso Convert.ToInt32(v) <> -1 Then cellule.Style.BackColor = Couleur(v)
            Next

            ' Columns set to their optimal width fit their longest text; merged blocks are left
            ' out, and a column without text keeps the default width.
            For Each c In feuille.LargeurOptimale
                If c >= colonnes Then Continue For
                Dim largeur = 0
                For l = 0 To lignes - 1
                    Dim ligne = l, colonne = c
                    If feuille.Fusions.Exists(Function(f) f.Col2 > f.Col1 AndAlso colonne >= f.Col1 AndAlso colonne <= f.Col2 AndAlso ligne >= f.Lig1 AndAlso ligne <= f.Lig2) Then Continue For
                    Dim cellule = _grille.Rows(l).Cells(c)
                    Dim texte = Convert.ToString(cellule.Value)
                    If texte <> "" Then largeur = Math.Max(largeur, TextRenderer.MeasureText(texte, If(cellule.Style.Font, _grille.Font)).Width + 10)
                Next
                If largeur > 0 Then _grille.Columns(c).Width = largeur
            Next
            _grille.ClearSelection()
            _grille.Invalidate()
        End Sub

        ''' <summary>Draws each merged block as one cell, its text from its top-left cell.</summary>
        Private Sub Dessiner(sender As Object, e As PaintEventArgs)
            If _feuille Is Nothing Then Return
            For Each f In _feuille.Fusions
                If f.Lig1 >= _grille.RowCount OrElse f.Col1 >= _grille.ColumnCount Then Continue For
                Dim debut = _grille.GetCellDisplayRectangle(f.Col1, f.Lig1, False)
                If debut.IsEmpty Then Continue For
                Dim fin = _grille.GetCellDisplayRectangle(Math.Min(f.Col2, _grille.ColumnCount - 1), Math.Min(f.Lig2, _grille.RowCount - 1), False)
                Dim zone = If(fin.IsEmpty, debut, Rectangle.Union(debut, fin))
                Dim cellule = _grille.Rows(f.Lig1).Cells(f.Col1)
                Dim style = cellule.InheritedStyle
                Using fond As New SolidBrush(style.BackColor)
                    e.Graphics.FillRectangle(fond, zone.X, zone.Y, zone.Width - 1, zone.Height - 1)
                End Using
                TextRenderer.DrawText(e.Graphics, Convert.ToString(cellule.Value), style.Font, zone, style.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            Next
        End Sub

        ''' <summary>A Calc colour is 0xRRGGBB.</summary>
        Private Shared Function Couleur(v As Object) As Color
            Dim n = Convert.ToInt32(v)
            Return System.Drawing.Color.FromArgb(255, (n >> 16) And 255, (n >> 8) And 255, n And 255)
        End Function

        ''' <summary>0 -> A, 26 -> AA.</summary>
        Private Shared Function NomColonne(c As Integer) As String
            Dim nom = ""
            c += 1
            While c > 0
                nom = ChrW(AscW("A"c) + (c - 1) Mod 26) & nom
                c = (c - 1) \ 26
            End While
            Return nom
        End Function
    End Class

End Namespace
