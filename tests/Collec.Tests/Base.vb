Imports Collec.MonnaieDBDataSetTableAdapters

' A database made from the shipped (empty) template in a temporary folder.
Public Class BaseTemporaire
    Implements IDisposable

    ''' <summary>
    ''' A fresh GUID per instance gives each test its own folder, so databases never collide.
    ''' </summary>
    Public ReadOnly Dossier As String = Path.Combine(Path.GetTempPath(), "collec-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Chemin As String
    Public ReadOnly CnxString As String

    Public Sub New()
        Directory.CreateDirectory(Dossier)
        Chemin = Path.Combine(Dossier, "DataMoviesDB.mdb")
        ' File.Copy throws if the template is missing from the test output folder or the target
        ' already exists.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TemplateDataMoviesDB.mdb"), Chemin)
        CnxString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Chemin
    End Sub

    Public Function Monnaie() As MonnaieTableAdapter
        Dim a As New MonnaieTableAdapter()
        ' The adapter's connection is pointed at the copy, so every query and insert goes to this
        ' temporary database.
        a.Connection.ConnectionString = CnxString
        Return a
    End Function

    Public Function Sequence() As SequenceTableAdapter
        Dim a As New SequenceTableAdapter()
        a.Connection.ConnectionString = CnxString
        Return a
    End Function

    ' Inserts a film through the adapter's Insert, as the program types it.
    Public Sub Film(seq As Integer, collec As String, titre As String, Optional pays As String = "Tous publics", Optional genre As String = "Drame",
                    Optional possession As Integer = 1, Optional vu As Integer = 0, Optional annee As String = "1999", Optional support As String = "DVD",
                    Optional realisateur As String = "Lang", Optional acteurs As String = "X", Optional appreciation As String = "Bon", Optional etat As String = "Neuf")
        ' Arguments are positional: the sequence number and the collection name come first, and
        ' the rest are fixed filler values.
        Monnaie().Insert(seq, collec, pays, Nothing, "10", genre, appreciation, Nothing, Nothing, acteurs, 1, realisateur, Nothing, 0, possession, support,
                         New Date(2020, 1, 2), titre, etat, vu, Nothing, Nothing, Nothing, Nothing, 0, 0, Nothing, annee, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Any failure to delete is swallowed, so the folder may remain.
        Try
            Directory.Delete(Dossier, True)
        Catch
        End Try
    End Sub
End Class
