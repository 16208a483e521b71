' Stand-in for the Jet OLE DB provider, built on SQLite (Mono.Data.Sqlite):
' a command. Each execution prepares a fresh SQLite statement, binds the
' parameters by position as Jet does, and translates the few Jet-only
' statements the program uses.
Option Strict Off
Option Explicit On

Imports System.Data.Common
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Every execution path goes through CreateSqliteCommand, which needs an open Connection and
    ''' returns Nothing when Translate finds nothing to run; the callers then give 0, Nothing or an
    ''' empty reader instead. Translate keeps state on the connection: a column added as
    ''' AUTOINCREMENT or COUNTER is recorded in RowidColumns and rewritten to rowid in all later
    ''' commands on that connection until it is dropped.
    ''' </summary>
    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private _connection As OleDbConnection
        Private _commandText As String = ""
        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String)
            CommandText = cmdText
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Overrides Property CommandText As String
            Get
                Return _commandText
            End Get
            Set(value As String)
                _commandText = If(value, "")
            End Set
        End Property

        Public Overrides Property CommandTimeout As Integer = 30
        ''' <summary>
        ''' CommandType is never read in this stub, so every text runs as plain SQL, whereas the
        ''' real OleDbCommand treats StoredProcedure and TableDirect texts differently.
        ''' </summary>
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean = True
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both
        ''' <summary>
        ''' The transaction kept here is never handed to the SQLite command, and no check is made on
        ''' it; the real OleDbCommand runs within it and throws when its connection has a pending
        ''' transaction that the command was not given.
        ''' </summary>
        Protected Overrides Property DbTransaction As DbTransaction

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = DirectCast(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Public Shadows Function CreateParameter() As OleDbParameter
            Return New OleDbParameter()
        End Function

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        ''' <summary>
        ''' Empty body in this stub, so a running command is never interrupted, unlike the real
        ''' OleDbCommand, which asks the provider to cancel it.
        ''' </summary>
        Public Overrides Sub Cancel()
        End Sub

        ''' <summary>
        ''' Empty body in this stub: each execution builds a fresh SQLite statement anyway, whereas
        ''' the real OleDbCommand.Prepare prepares the command on the provider.
        ''' </summary>
        Public Overrides Sub Prepare()
        End Sub

        Public Overrides Function ExecuteNonQuery() As Integer
            Using command = CreateSqliteCommand()
                If command Is Nothing Then Return 0
                Return command.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using command = CreateSqliteCommand()
                If command Is Nothing Then Return Nothing
                Return command.ExecuteScalar()
            End Using
        End Function

        Public Shadows Function ExecuteReader() As OleDbDataReader
            Return ExecuteReader(CommandBehavior.Default)
        End Function

        Public Shadows Function ExecuteReader(behavior As CommandBehavior) As OleDbDataReader
            Dim command = CreateSqliteCommand()
            If command Is Nothing Then command = New SqliteCommand("SELECT 0 WHERE 0", _connection.Inner)
            Try
                ' The connection is closed by the wrapper, which also forgets the reader.
                Dim reader = command.ExecuteReader(behavior And Not CommandBehavior.CloseConnection)
                Return New OleDbDataReader(reader, command, _connection, behavior)
            Catch
                command.Dispose()
                Throw
            End Try
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Return ExecuteReader(behavior)
        End Function

        ' A SQLite command for this text and these parameter values, or Nothing when the statement is a no-op.
        Private Function CreateSqliteCommand() As SqliteCommand
            If _connection Is Nothing Then Throw New InvalidOperationException("The command has no Connection.")
            If _connection.State <> ConnectionState.Open Then Throw New InvalidOperationException("The command's Connection is not open.")
            Dim sql = Translate(_commandText, _connection)
            If sql Is Nothing Then Return Nothing
            Dim command As New SqliteCommand(sql, _connection.Inner)
            command.CommandTimeout = CommandTimeout
            ' Unnamed SQLite parameters bind by position.
            For Each p As OleDbParameter In _parameters
                Dim bound As New SqliteParameter()
                bound.Value = ToSqliteValue(p.Value)
                command.Parameters.Add(bound)
            Next
            Return command
        End Function

        ' Dates are stored as text in one format, so that a value written and later compared matches;
        ' booleans as 0/1.
        Friend Shared Function ToSqliteValue(value As Object) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return DBNull.Value
            If TypeOf value Is DateTime Then Return CDate(value).ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture)
            If TypeOf value Is Boolean Then Return If(CBool(value), 1, 0)
            Return value
        End Function

        ' Jet SQL to SQLite SQL. Returns Nothing for a statement that has nothing to do in SQLite.
        Friend Shared Function Translate(sql As String, connection As OleDbConnection) As String
            sql = NamedPlaceholdersToQuestionMarks(sql)
            Dim statement = sql.Trim().TrimEnd(";"c).Trim()
            Const Name As String = "[\[`]?(\w+)[\]`]?"

            ' ALTER TABLE t ADD col AUTOINCREMENT: the column stands for the rowid until dropped.
            Dim m = Regex.Match(statement, "^ALTER\s+TABLE\s+\S+\s+ADD\s+(?:COLUMN\s+)?" & Name & "\s+(?:AUTOINCREMENT|COUNTER)\b", RegexOptions.IgnoreCase)
            If m.Success Then
                connection.RowidColumns.Add(m.Groups(1).Value)
                Return Nothing
            End If
            m = Regex.Match(statement, "^ALTER\s+TABLE\s+\S+\s+DROP\s+(?:COLUMN\s+)?" & Name & "$", RegexOptions.IgnoreCase)
            If m.Success AndAlso connection.RowidColumns.Remove(m.Groups(1).Value) Then Return Nothing

            For Each column In connection.RowidColumns
                sql = Regex.Replace(sql, "[\[`]?\b" & Regex.Escape(column) & "\b[\]`]?", "rowid", RegexOptions.IgnoreCase)
            Next

            ' DELETE FROM t alias WHERE ...: SQLite wants AS before the alias.
            sql = Regex.Replace(sql, "^(\s*DELETE\s+FROM\s+(?:\[[^\]]*\]|`[^`]*`|[\w.]+))\s+(?!WHERE\b|AS\b)(\w+)(?=\s+WHERE\b)", "$1 AS $2", RegexOptions.IgnoreCase)

            ' x op ANY (SELECT y FROM f WHERE c)  ->  EXISTS (SELECT 1 FROM f WHERE (c) AND x op y)
            Do
                m = Regex.Match(sql, "((?:\[[^\]]*\]|`[^`]*`|[\w.])+)\s*(<>|<=|>=|=|<|>)\s*(?:ANY|SOME)\s*\(\s*SELECT\s+", RegexOptions.IgnoreCase)
                If Not m.Success Then Exit Do
                Dim open = sql.IndexOf("("c, m.Index + m.Groups(2).Length + m.Groups(1).Length)
                Dim close = open, depth = 0
                Do
                    If sql(close) = "("c Then depth += 1
                    If sql(close) = ")"c Then depth -= 1
                    If depth = 0 Then Exit Do
                    close += 1
                Loop
                Dim inner = sql.Substring(m.Index + m.Length, close - m.Index - m.Length)
                Dim parts = Regex.Match(inner, "^(.+?)\s+FROM\s+(.*?)(?:\s+WHERE\s+(.*))?$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                Dim condition = m.Groups(1).Value & " " & m.Groups(2).Value & " " & parts.Groups(1).Value.Trim()
                If parts.Groups(3).Success Then condition = "(" & parts.Groups(3).Value & ") AND " & condition
                sql = sql.Substring(0, m.Index) & "EXISTS (SELECT 1 FROM " & parts.Groups(2).Value & " WHERE " & condition & ")" & sql.Substring(close + 1)
            Loop
            Return sql
        End Function

        ' "@name" placeholders outside quotes and brackets become "?".
        Private Shared Function NamedPlaceholdersToQuestionMarks(sql As String) As String
            Dim result As New StringBuilder(sql.Length)
            Dim closing As Char = Nothing
            Dim i = 0
            While i < sql.Length
                Dim c = sql(i)
                If closing <> Nothing Then
                    If c = closing Then closing = Nothing
                ElseIf c = "'"c OrElse c = """"c OrElse c = "`"c Then
                    closing = c
                ElseIf c = "["c Then
                    closing = "]"c
                ElseIf c = "@"c AndAlso i + 1 < sql.Length AndAlso (Char.IsLetter(sql(i + 1)) OrElse sql(i + 1) = "_"c) Then
                    i += 1
                    While i < sql.Length AndAlso (Char.IsLetterOrDigit(sql(i)) OrElse sql(i) = "_"c)
                        i += 1
                    End While
                    result.Append("?"c)
                    Continue While
                End If
                result.Append(c)
                i += 1
            End While
            Return result.ToString()
        End Function

    End Class

End Namespace
