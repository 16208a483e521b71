' Stand-in for Excel's COM interop (Microsoft.Office.Interop.Excel): the window that
' Application.Visible = True shows, a plain grid listing the active sheet's cells (merged title,
' headers, rows, pictures). It is not modal and redraws itself when the sheet changes.
Option Strict On
Option Explicit On

Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.Microsoft.Office.Interop.Excel

    Friend Class FenetreClasseur
        Inherits Form

        Private ReadOnly _app As Application
        Private ReadOnly _grille As New DataGridView()
        Private ReadOnly _minuterie As New System.Windows.Forms.Timer() With {.Interval = 300}
        Private _feuille As Worksheet
        Private _version As Integer = -1

        Friend Sub New(app As Application)
            _app = app
            Text = "Tableur"
            Size = New Size(900, 600)
            StartPosition = FormStartPosition.CenterScreen
            With _grille
                .Dock = DockStyle.Fill
                ' Read-only, unlike Excel, whose window lets the user edit cells; here they are
                ' only shown.
                .ReadOnly = True
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .RowHeadersWidth = 60
                .BackgroundColor = System.Drawing.Color.White
            End With
            Controls.Add(_grille)
            AddHandler _grille.Paint, AddressOf Dessiner
            ' The sheet is polled every 300 ms and redrawn only when its Version changed, whereas
            ' Excel redraws as soon as a cell changes.
            AddHandler _minuterie.Tick, Sub() Rafraichir()
            _minuterie.Start()
        End Sub

        Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
            _minuterie.Stop()
            _minuterie.Dispose()
            _app.FenetreFermee()
            MyBase.OnFormClosed(e)
        End Sub

        ''' <summary>Shows the active workbook's active sheet, if it changed since last time.</summary>
        Friend Sub Rafraichir()
            Dim classeur = _app.ClasseurActif
            Dim feuille = If(classeur Is Nothing, Nothing, classeur.FeuilleActive)
            Dim titre = If(classeur Is Nothing, "Tableur", classeur.Name & " - Tableur")
            If Text <> titre Then Text = titre
            If feuille Is _feuille AndAlso (feuille Is Nothing OrElse feuille.Version = _version) Then Return
            _feuille = feuille
            _version = If(feuille Is Nothing, -1, feuille.Version)
            _grille.Rows.Clear()
            _grille.Columns.Clear()
            If feuille Is Nothing Then Return

            ' Size of the grid: the last cell that holds something, merged block or picture.
            Dim lignes = 1, colonnes = 1
            For Each cle In feuille.Cellules.Keys
                lignes = Math.Max(lignes, CInt(cle \ 100000L))
                colonnes = Math.Max(colonnes, CInt(cle Mod 100000L))
            Next
            For Each f In feuille.Fusions
                ' Merged blocks count for at most 10000 rows and 200 columns when sizing the grid;
                ' Excel sheets reach 1,048,576 rows and 16,384 columns.
                lignes = Math.Max(lignes, Math.Min(f.R2, 10000))
                colonnes = Math.Max(colonnes, Math.Min(f.C2, 200))
            Next

            For c = 1 To colonnes
                _grille.Columns.Add(New DataGridViewTextBoxColumn() With {
                    .HeaderText = NomColonne(c),
                    .Width = CInt(feuille.LargeurCaracteres(c) * 7 + 5),
                    .SortMode = DataGridViewColumnSortMode.NotSortable})
            Next
            _grille.RowCount = lignes
            For l = 1 To lignes
                Dim rangee = _grille.Rows(l - 1)
                rangee.HeaderCell.Value = l.ToString()
                rangee.Height = Math.Max(4, CInt(feuille.HauteurPoints(l) * 96 / 72))
            Next

            For Each paire In feuille.Cellules
                Dim d = paire.Value
                Dim cellule = _grille.Rows(CInt(paire.Key \ 100000L) - 1).Cells(CInt(paire.Key Mod 100000L) - 1)
                cellule.Value = If(d.Valeur Is Nothing, "", Convert.ToString(d.Valeur))
                If d.Gras Then cellule.Style.Font = New System.Drawing.Font(_grille.Font, FontStyle.Bold)
                If d.CouleurTexte.HasValue Then cellule.Style.ForeColor = ColorTranslator.FromOle(d.CouleurTexte.Value)
                If d.CouleurFond.HasValue Then cellule.Style.BackColor = ColorTranslator.FromOle(d.CouleurFond.Value)
                ' Only centred alignment is honoured here; any other value keeps the grid's
                ' default, unlike Excel.
                If d.Alignement IsNot Nothing AndAlso Convert.ToInt32(d.Alignement) = XlVAlign.xlVAlignCenter Then
                    cellule.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                End If
            Next
            _grille.ClearSelection()
            _grille.Invalidate()
        End Sub

        ''' <summary>Draws what a grid cannot hold: merged blocks as one cell, and the pictures,
        ''' each in the cell where its top-left corner falls.</summary>
        Private Sub Dessiner(sender As Object, e As PaintEventArgs)
            If _feuille Is Nothing Then Return
            For Each f In _feuille.Fusions
                If f.R1 > _grille.RowCount OrElse f.C1 > _grille.ColumnCount Then Continue For
                Dim debut = _grille.GetCellDisplayRectangle(f.C1 - 1, f.R1 - 1, False)
                If debut.IsEmpty Then Continue For
                Dim fin = _grille.GetCellDisplayRectangle(Math.Min(f.C2, _grille.ColumnCount) - 1, Math.Min(f.R2, _grille.RowCount) - 1, False)
                Dim zone = If(fin.IsEmpty, debut, Rectangle.Union(debut, fin))
                Dim cellule = _grille.Rows(f.R1 - 1).Cells(f.C1 - 1)
                Dim style = cellule.InheritedStyle
                Using fond As New SolidBrush(style.BackColor)
                    e.Graphics.FillRectangle(fond, zone.X, zone.Y, zone.Width - 1, zone.Height - 1)
                End Using
                Dim centre = style.Alignment = DataGridViewContentAlignment.MiddleCenter
                TextRenderer.DrawText(e.Graphics, Convert.ToString(cellule.Value), style.Font, zone, style.ForeColor,
                    If(centre, TextFormatFlags.HorizontalCenter, TextFormatFlags.Left) Or TextFormatFlags.VerticalCenter)
            Next
            For Each forme In _feuille.Shapes.Liste
                Dim c = 1, x = _feuille.LargeurPoints(1)
                While x <= forme.Left AndAlso c < _grille.ColumnCount
                    c += 1 : x += _feuille.LargeurPoints(c)
                End While
                Dim l = 1, y = _feuille.HauteurPoints(1)
                While y <= forme.Top AndAlso l < _grille.RowCount
                    l += 1 : y += _feuille.HauteurPoints(l)
                End While
                Dim zone = _grille.GetCellDisplayRectangle(c - 1, l - 1, False)
                If zone.IsEmpty Then Continue For
                zone.Inflate(-2, -2)
                ' Each picture is scaled to fit the one cell holding its top-left corner, whereas
                ' Excel draws it at its own size across cells.
                Dim echelle = Math.Min(zone.Width / forme.Image.Width, zone.Height / forme.Image.Height)
                Dim w = CInt(forme.Image.Width * echelle), h = CInt(forme.Image.Height * echelle)
                e.Graphics.DrawImage(forme.Image, zone.X + (zone.Width - w) \ 2, zone.Y + (zone.Height - h) \ 2, w, h)
            Next
        End Sub

        ''' <summary>1 -> A, 27 -> AA.</summary>
        Private Shared Function NomColonne(c As Integer) As String
            Dim nom = ""
            While c > 0
                nom = ChrW(AscW("A"c) + (c - 1) Mod 26) & nom
                c = (c - 1) \ 26
            End While
            Return nom
        End Function
    End Class

End Namespace
