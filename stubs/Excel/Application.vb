' Stand-in for Excel's COM interop (Microsoft.Office.Interop.Excel): the application, its
' workbooks and their sheets, held in memory. Visible = True shows a plain window listing the
' active sheet's cells; Workbooks.Open reads an .xlsx file through ClosedXML.
Option Strict On
Option Explicit On

Imports System.Collections
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.Microsoft.Office.Interop.Excel

    ''' <summary>The spreadsheet application. It starts with no workbook and no window.</summary>
    Public Class Application
        Private _visible As Boolean
        Private _fenetre As FenetreClasseur

        Public Sub New()
            Workbooks = New Workbooks(Me)
        End Sub

        Public ReadOnly Property Workbooks As Workbooks

        ''' <summary>True leaves the workbooks open for the user when the program lets go.</summary>
        Public Property UserControl As Boolean

        ''' <summary>True shows the window (again, brought up to date); False hides it.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    If _fenetre Is Nothing OrElse _fenetre.IsDisposed Then _fenetre = New FenetreClasseur(Me)
                    _fenetre.Show()
                    _fenetre.Rafraichir()
                    ' Brought to the front at the next pass of the message loop, once the dialog
                    ' that started the export has closed and given the focus back.
                    Dim fenetre = _fenetre
                    Dim minuterie As New System.Windows.Forms.Timer() With {.Interval = 1}
                    AddHandler minuterie.Tick,
                        Sub()
                            minuterie.Dispose()
                            If Not fenetre.IsDisposed Then fenetre.Activate()
                        End Sub
                    minuterie.Start()
                ElseIf _fenetre IsNot Nothing AndAlso Not _fenetre.IsDisposed Then
                    _fenetre.Hide()
                End If
            End Set
        End Property

        ''' <summary>Closes the workbooks, without saving, and the window.</summary>
        Public Sub Quit()
            Workbooks.Liste.Clear()
            Visible = False
        End Sub

        ''' <summary>The workbook added or opened last, or Nothing.</summary>
        Friend ReadOnly Property ClasseurActif As Workbook
            Get
                Return If(Workbooks.Liste.Count = 0, Nothing, Workbooks.Liste(Workbooks.Liste.Count - 1))
            End Get
        End Property

        ''' <summary>Called when the user closes the window.</summary>
        Friend Sub FenetreFermee()
            _visible = False
            _fenetre = Nothing
        End Sub
    End Class

    ''' <summary>What <c>New Excel.ApplicationClass</c> creates.</summary>
    Public Class ApplicationClass
        Inherits Application
    End Class

    ''' <summary>The open workbooks.</summary>
    Public Class Workbooks
        Implements IEnumerable

        Private ReadOnly _app As Application
        Private _numero As Integer
        Friend ReadOnly Liste As New List(Of Workbook)

        Friend Sub New(app As Application)
            _app = app
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property

        ''' <summary>1-based, as in Excel.</summary>
        Default Public ReadOnly Property Item(Index As Object) As Workbook
            Get
                Return Liste(Convert.ToInt32(Index) - 1)
            End Get
        End Property

        ''' <summary>A new workbook with one empty sheet, which becomes the active workbook.</summary>
        Public Function Add(Optional Template As Object = Nothing) As Workbook
            _numero += 1
            Dim classeur As New Workbook(_app, "Classeur" & _numero)
            classeur.Sheets.Ajouter("Feuil1")
            Liste.Add(classeur)
            Return classeur
        End Function

        ''' <summary>Reads an .xlsx file (values only). A missing file or one that is not a
        ''' workbook throws a COMException, as Excel does.</summary>
        Public Function Open(Filename As String) As Workbook
            If Not File.Exists(Filename) Then Throw New COMException("Fichier introuvable : " & Filename)
            Dim classeur As New Workbook(_app, Path.GetFileName(Filename))
            Try
                Using source As New ClosedXML.Excel.XLWorkbook(Filename)
                    For Each feuilleSource In source.Worksheets
                        Dim feuille = classeur.Sheets.Ajouter(feuilleSource.Name)
                        For Each cellule In feuilleSource.CellsUsed()
                            Dim v = cellule.Value
                            Dim valeur As Object
                            If v.IsText Then
                                valeur = v.GetText()
                            ElseIf v.IsNumber Then
                                valeur = v.GetNumber()
                            ElseIf v.IsBoolean Then
                                valeur = v.GetBoolean()
                            ElseIf v.IsDateTime Then
                                valeur = v.GetDateTime()
                            ElseIf v.IsTimeSpan Then
                                valeur = v.GetTimeSpan().TotalDays
                            ElseIf v.IsError Then
                                valeur = v.ToString()
                            Else
                                Continue For
                            End If
                            feuille.Donnee(cellule.Address.RowNumber, cellule.Address.ColumnNumber, True).Valeur = valeur
                        Next
                    Next
                End Using
            Catch ex As Exception
                Throw New COMException("Le format ou l'extension du fichier n'est pas valide : " & Filename, ex)
            End Try
            Liste.Add(classeur)
            Return classeur
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Liste.GetEnumerator()
        End Function
    End Class

    ''' <summary>A workbook: its sheets, the first one active.</summary>
    Public Class Workbook
        Private ReadOnly _app As Application

        Friend Sub New(app As Application, nom As String)
            _app = app
            Name = nom
            Sheets = New Sheets()
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property Sheets As Sheets

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return FeuilleActive
            End Get
        End Property

        Friend ReadOnly Property FeuilleActive As Worksheet
            Get
                Return If(Sheets.Liste.Count = 0, Nothing, Sheets.Liste(0))
            End Get
        End Property

        ''' <summary>Closes the workbook without saving it.</summary>
        Public Sub Close(Optional SaveChanges As Object = Nothing, Optional Filename As Object = Nothing, Optional RouteWorkbook As Object = Nothing)
            _app.Workbooks.Liste.Remove(Me)
        End Sub
    End Class

    ''' <summary>The sheets of a workbook, by 1-based number or by name.</summary>
    Public Class Sheets
        Implements IEnumerable

        Friend ReadOnly Liste As New List(Of Worksheet)

        Public ReadOnly Property Count As Integer
            Get
                Return Liste.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                If TypeOf Index Is String Then
                    Dim nom = DirectCast(Index, String)
                    Dim trouvee = Liste.Find(Function(f) String.Equals(f.Name, nom, StringComparison.OrdinalIgnoreCase))
                    If trouvee Is Nothing Then Throw New COMException("Feuille introuvable : " & nom)
                    Return trouvee
                End If
                Dim numero = Convert.ToInt32(Index)
                If numero < 1 OrElse numero > Liste.Count Then Throw New COMException("Index de feuille hors limites : " & numero)
                Return Liste(numero - 1)
            End Get
        End Property

        Friend Function Ajouter(nom As String) As Worksheet
            Dim feuille As New Worksheet(nom)
            Liste.Add(feuille)
            Return feuille
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Liste.GetEnumerator()
        End Function
    End Class

End Namespace
