' Stand-in for JRO's Jet engine (the Jet replication objects), built on SQLite:
' compacting a database writes a vacuumed copy with VACUUM INTO.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb

Namespace JRO

    Public Class JetEngine

        ' Both arguments are OLE DB connection strings; the copy goes to the destination's
        ' Data Source, which must not exist yet (as with Jet).
        Public Sub CompactDatabase(SourceConnection As String, Destconnection As String)
            Dim destination = OleDbConnection.FilePathOf(Destconnection)
            If IO.File.Exists(destination) Then Throw New OleDbException("Database '" & destination & "' already exists.")
            Using connection As New OleDbConnection(SourceConnection)
                connection.Open()
                Using command As New OleDbCommand("VACUUM INTO ?", connection)
                    command.Parameters.AddWithValue("destination", destination)
                    command.ExecuteNonQuery()
                End Using
            End Using
        End Sub

    End Class

End Namespace
