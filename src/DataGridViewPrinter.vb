Imports System.Drawing.Printing

' Draws a DataGridView on the pages of a PrintDocument, one page a call of DrawDataGridView: the
' title, the visible columns in display order under their headers (again on each page), then the
' rows, within the page width; check-box columns show their state as a box, crossed when checked.
Public Class DataGridViewPrinter
    Private ReadOnly Grille As DataGridView
    Private WithEvents Document As PrintDocument
    Private ReadOnly Centrer As Boolean
    Private ReadOnly AvecTitre As Boolean
    Private ReadOnly Titre As String
    Private ReadOnly PoliceTitre As Font
    Private ReadOnly CouleurTitre As Color
    Private ReadOnly AvecPagination As Boolean
    ' The next row to print and the last page drawn; a new print run starts again at the first row.
    Private LigneSuivante As Integer
    Private Page As Integer

    Public Sub New(ByVal grille As DataGridView, ByVal document As PrintDocument, ByVal centrer As Boolean, ByVal avecTitre As Boolean, ByVal titre As String, ByVal policeTitre As Font, ByVal couleurTitre As Color, ByVal avecPagination As Boolean)
        Me.Grille = grille
        Me.Document = document
        Me.Centrer = centrer
        Me.AvecTitre = avecTitre
        Me.Titre = titre
        Me.PoliceTitre = policeTitre
        Me.CouleurTitre = couleurTitre
        Me.AvecPagination = avecPagination
    End Sub

    Private Sub Document_BeginPrint(sender As Object, e As PrintEventArgs) Handles Document.BeginPrint
        LigneSuivante = 0
        Page = 0
    End Sub

    ' Draws the next page at the given body font size (0: the grid's font); True while rows remain.
    Public Function DrawDataGridView(ByVal g As Graphics, ByVal taillePolice As Single) As Boolean
        Dim police As Font = If(Grille.DefaultCellStyle.Font, Grille.Font)
        If taillePolice > 0 Then police = New Font(police.FontFamily, taillePolice)
        Dim policeEntetes As New Font(police, FontStyle.Bold)
        Dim reglages As PageSettings = Document.DefaultPageSettings
        Dim marges As Margins = reglages.Margins
        Dim taille As PaperSize = reglages.PaperSize
        ' The page drawn on: the bounds of its graphics where they are known (Mono's preview page stays
        ' portrait whatever the orientation), else the paper turned as the settings say.
        Dim visible As RectangleF = g.VisibleClipBounds
        Dim largeurPage As Integer = If(visible.Width > 0, visible.Width, If(reglages.Landscape, taille.Height, taille.Width))
        Dim hauteurPage As Integer = If(visible.Height > 0, visible.Height, If(reglages.Landscape, taille.Width, taille.Height))
        Dim cadre As New Rectangle(marges.Left, marges.Top, largeurPage - marges.Left - marges.Right, hauteurPage - marges.Top - marges.Bottom)
        Dim colonnes = Grille.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
        Dim entetes = colonnes.Select(Function(c) CObj(c.HeaderText)).ToList()
        Dim lignes = Grille.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) colonnes.Select(Function(c) If(TypeOf c Is DataGridViewCheckBoxColumn, CObj(Coche(r.Cells(c.Index).Value)), Convert.ToString(r.Cells(c.Index).FormattedValue))).ToList()).ToList()
        ' Each column as wide as its widest text; past the page width, the widest ones share what the
        ' narrower leave, their texts wrapped.
        Dim naturelles As New List(Of Single)
        For i As Integer = 0 To colonnes.Count - 1
            Dim l As Single = g.MeasureString(entetes(i), policeEntetes).Width
            For Each valeurs In lignes
                If TypeOf valeurs(i) Is String Then l = Math.Max(l, g.MeasureString(valeurs(i), police).Width)
            Next
            naturelles.Add(l + 6)
        Next
        Dim largeurs As New List(Of Single)(naturelles)
        Dim reste As Single = cadre.Width
        Dim ordre = Enumerable.Range(0, colonnes.Count).OrderBy(Function(i) naturelles(i)).ToList()
        For k As Integer = 0 To ordre.Count - 1
            largeurs(ordre(k)) = Math.Min(naturelles(ordre(k)), reste / (ordre.Count - k))
            reste -= largeurs(ordre(k))
        Next
        Dim x As Single = cadre.Left
        If Centrer Then x += (cadre.Width - largeurs.Sum()) / 2
        Dim y As Single = cadre.Top
        Dim centre As New StringFormat With {.Alignment = StringAlignment.Center}
        Page += 1
        If AvecTitre Then
            g.DrawString(Titre, PoliceTitre, New SolidBrush(CouleurTitre), New RectangleF(cadre.Left, y, cadre.Width, cadre.Height), centre)
            y += g.MeasureString(Titre, PoliceTitre, cadre.Width).Height + 10
        End If
        If AvecPagination Then g.DrawString("Page " & Page, police, Brushes.Black, New RectangleF(cadre.Left, cadre.Bottom + 5, cadre.Width, marges.Bottom), centre)
        y += DessinerLigne(g, entetes, largeurs, policeEntetes, x, y, Color.LightGray)
        Dim premiere As Integer = LigneSuivante
        Do While LigneSuivante < lignes.Count
            If LigneSuivante > premiere AndAlso y + Hauteur(g, lignes(LigneSuivante), largeurs, police) > cadre.Bottom Then Return True
            y += DessinerLigne(g, lignes(LigneSuivante), largeurs, police, x, y, Color.White)
            LigneSuivante += 1
        Loop
        Return False
    End Function

    Private Shared Function Coche(valeur As Object) As Boolean
        Return valeur IsNot Nothing AndAlso Not IsDBNull(valeur) AndAlso CBool(valeur)
    End Function

    ' A line of cells, texts wrapped in their width or check boxes (Boolean); returns its height.
    Private Shared Function DessinerLigne(g As Graphics, valeurs As List(Of Object), largeurs As List(Of Single), police As Font, x As Single, y As Single, fond As Color) As Single
        Dim h As Single = Hauteur(g, valeurs, largeurs, police)
        For i As Integer = 0 To valeurs.Count - 1
            Dim cellule As New RectangleF(x, y, largeurs(i), h)
            Using pinceau As New SolidBrush(fond)
                g.FillRectangle(pinceau, cellule)
            End Using
            g.DrawRectangle(Pens.Black, cellule.X, cellule.Y, cellule.Width, cellule.Height)
            If TypeOf valeurs(i) Is Boolean Then
                Dim c As Single = police.GetHeight(g) * 0.7!
                Dim boite As New RectangleF(x + (largeurs(i) - c) / 2, y + (h - c) / 2, c, c)
                g.DrawRectangle(Pens.Black, boite.X, boite.Y, c, c)
                If valeurs(i) Then
                    g.DrawLine(Pens.Black, boite.Left, boite.Top, boite.Right, boite.Bottom)
                    g.DrawLine(Pens.Black, boite.Left, boite.Bottom, boite.Right, boite.Top)
                End If
            Else
                cellule.Inflate(-2, -2)
                g.DrawString(valeurs(i), police, Brushes.Black, cellule)
            End If
            x += largeurs(i)
        Next
        Return h
    End Function

    Private Shared Function Hauteur(g As Graphics, valeurs As List(Of Object), largeurs As List(Of Single), police As Font) As Single
        Dim h As Single = police.GetHeight(g)
        For i As Integer = 0 To valeurs.Count - 1
            If TypeOf valeurs(i) Is String Then h = Math.Max(h, g.MeasureString(valeurs(i), police, New SizeF(largeurs(i) - 4, 10000)).Height)
        Next
        Return h + 4
    End Function
End Class
