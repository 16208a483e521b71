' Stand-in for the Jet OLE DB provider, built on SQLite (Mono.Data.Sqlite):
' a data adapter. Fill and Update are those of DbDataAdapter; this class
' only holds the four commands typed as OleDbCommand.
Option Strict Off
Option Explicit On

Imports System.Data.Common

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Holds the four commands an adapter runs, typed as OleDbCommand, and gives DbDataAdapter the
    ''' same fields through IDbDataAdapter, so Fill and Update use whatever commands are set here.
    ''' Setting any command through the interface to something other than an OleDbCommand throws
    ''' InvalidCastException.
    ''' </summary>
    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter
        Implements IDbDataAdapter

        Private _select, _insert, _update, _delete As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            Me.New(New OleDbCommand(selectCommandText, selectConnection))
        End Sub

        Public Sub New(selectCommandText As String, selectConnectionString As String)
            Me.New(selectCommandText, New OleDbConnection(selectConnectionString))
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return _select
            End Get
            Set(value As OleDbCommand)
                _select = value
            End Set
        End Property

        Public Shadows Property InsertCommand As OleDbCommand
            Get
                Return _insert
            End Get
            Set(value As OleDbCommand)
                _insert = value
            End Set
        End Property

        Public Shadows Property UpdateCommand As OleDbCommand
            Get
                Return _update
            End Get
            Set(value As OleDbCommand)
                _update = value
            End Set
        End Property

        Public Shadows Property DeleteCommand As OleDbCommand
            Get
                Return _delete
            End Get
            Set(value As OleDbCommand)
                _delete = value
            End Set
        End Property

        ' DbDataAdapter reaches its commands through IDbDataAdapter.
        Private Property IDbDataAdapter_SelectCommand As IDbCommand Implements IDbDataAdapter.SelectCommand
            Get
                Return _select
            End Get
            Set(value As IDbCommand)
                _select = DirectCast(value, OleDbCommand)
            End Set
        End Property

        Private Property IDbDataAdapter_InsertCommand As IDbCommand Implements IDbDataAdapter.InsertCommand
            Get
                Return _insert
            End Get
            Set(value As IDbCommand)
                _insert = DirectCast(value, OleDbCommand)
            End Set
        End Property

        Private Property IDbDataAdapter_UpdateCommand As IDbCommand Implements IDbDataAdapter.UpdateCommand
            Get
                Return _update
            End Get
            Set(value As IDbCommand)
                _update = DirectCast(value, OleDbCommand)
            End Set
        End Property

        Private Property IDbDataAdapter_DeleteCommand As IDbCommand Implements IDbDataAdapter.DeleteCommand
            Get
                Return _delete
            End Get
            Set(value As IDbCommand)
                _delete = DirectCast(value, OleDbCommand)
            End Set
        End Property

    End Class

End Namespace
