' Stand-in for the Jet OLE DB provider, built on SQLite (Mono.Data.Sqlite):
' a connection to a .mdb file that is in fact a SQLite database.
' Only the Data Source part of the connection string is used.
Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _inner As SqliteConnection
        ' Readers still open: Close closes them, so that no statement keeps the file locked.
        Private ReadOnly _readers As New List(Of OleDbDataReader)
        ' Columns added as "autoincrement" by ALTER TABLE: they stand for the rowid.
        Friend ReadOnly RowidColumns As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property DataSource As String
            Get
                Return FilePathOf(_connectionString)
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return SqliteConnection.SQLiteVersion
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(_inner Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Friend ReadOnly Property Inner As SqliteConnection
            Get
                If _inner Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
                Return _inner
            End Get
        End Property

        ' The file named by the Data Source of an OLE DB connection string, with "\" turned
        ' into "/" and the drive letter dropped when not on Windows.
        Friend Shared Function FilePathOf(connectionString As String) As String
            Dim builder As New DbConnectionStringBuilder()
            builder.ConnectionString = connectionString
            Dim value As Object = Nothing
            If Not builder.TryGetValue("Data Source", value) Then Return ""
            Dim file As String = CStr(value).Trim()
            If Path.DirectorySeparatorChar <> "\"c Then
                file = file.Replace("\"c, "/"c)
                If file.Length >= 2 AndAlso file(1) = ":"c AndAlso Char.IsLetter(file(0)) Then file = file.Substring(2)
            End If
            Return file
        End Function

        Public Overrides Sub Open()
            If _inner IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim file As String = FilePathOf(_connectionString)
            If file = "" Then Throw New InvalidOperationException("The ConnectionString has no Data Source.")
            If Not IO.File.Exists(file) Then Throw New OleDbException("Could not find file '" & file & "'.")
            Dim conn As New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
            Try
                conn.Open()
                ' SQLite reads the file lazily: read it now so that a file that is not a database fails here, as with Jet.
                Using check As New SqliteCommand("SELECT count(*) FROM sqlite_master", conn)
                    check.ExecuteScalar()
                End Using
            Catch ex As Exception
                conn.Dispose()
                Throw New OleDbException("Unrecognized database format '" & file & "'.", ex)
            End Try
            _inner = conn
            OnStateChange(New StateChangeEventArgs(ConnectionState.Closed, ConnectionState.Open))
        End Sub

        Public Overrides Sub Close()
            If _inner Is Nothing Then Return
            For Each reader In _readers.ToArray()
                reader.Close()
            Next
            _readers.Clear()
            RowidColumns.Clear()
            _inner.Dispose()
            _inner = Nothing
            OnStateChange(New StateChangeEventArgs(ConnectionState.Open, ConnectionState.Closed))
        End Sub

        Friend Sub AddReader(reader As OleDbDataReader)
            _readers.Add(reader)
        End Sub

        Friend Sub RemoveReader(reader As OleDbDataReader)
            _readers.Remove(reader)
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException("Transactions are not supported.")
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

    End Class

    ' Jet compares text in the language's order, case ignored; SQLite's own NOCASE knows only English
    ' letters. The text columns are declared COLLATE NOCASE: this collation takes that name on every
    ' connection (Mono.Data.Sqlite finds the class by its attribute and binds it when a connection opens).
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend NotInheritable Class JetNoCase
        Inherits SqliteFunction

        Public Overrides Function Compare(param1 As String, param2 As String) As Integer
            Return String.Compare(param1, param2, Globalization.CultureInfo.CurrentCulture, Globalization.CompareOptions.IgnoreCase)
        End Function
    End Class

End Namespace
