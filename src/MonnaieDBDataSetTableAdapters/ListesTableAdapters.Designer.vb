Option Strict Off
Option Explicit On

Namespace MonnaieDBDataSetTableAdapters

    'Adapter of a one-table list: connection, ClearBeforeFill and Fill from its SELECT.
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Public MustInherit Class ListeTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private _connection As Global.System.Data.OleDb.OleDbConnection
        Private _clearBeforeFill As Boolean
        Private ReadOnly _select As String

        Protected Sub New(ByVal selection As String)
            MyBase.New
            Me._select = selection
            Me.ClearBeforeFill = true
        End Sub

        Friend Property Connection() As Global.System.Data.OleDb.OleDbConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New Global.System.Data.OleDb.OleDbConnection()
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
            End Set
        End Property

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property

        Public Overridable Function Fill(ByVal dataTable As Global.System.Data.DataTable) As Integer
            Dim adapter As New Global.System.Data.OleDb.OleDbDataAdapter(New Global.System.Data.OleDb.OleDbCommand(Me._select, Me.Connection))
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Return adapter.Fill(dataTable)
        End Function

        'Runs a command with its values given in order, on the adapter's connection.
        Protected Function Executer(ByVal texte As String, ByVal scalaire As Boolean, ByVal ParamArray valeurs() As Object) As Object
            Dim command As New Global.System.Data.OleDb.OleDbCommand(texte, Me.Connection)
            For Each valeur As Object In valeurs
                command.Parameters.AddWithValue("", If(valeur, Global.System.DBNull.Value))
            Next
            Dim previousConnectionState As Global.System.Data.ConnectionState = command.Connection.State
            If ((command.Connection.State And Global.System.Data.ConnectionState.Open) <> Global.System.Data.ConnectionState.Open) Then
                command.Connection.Open
            End If
            Try
                If scalaire Then Return command.ExecuteScalar
                Return command.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    command.Connection.Close
                End If
            End Try
        End Function
    End Class

    Public Class PaysTableAdapter
        Inherits ListeTableAdapter
        Public Sub New()
            MyBase.New("SELECT Pays FROM Pays")
        End Sub
    End Class

    Public Class DevisesTableAdapter
        Inherits ListeTableAdapter
        Public Sub New()
            MyBase.New("SELECT Devises FROM Devises")
        End Sub
    End Class

    Public Class MatièreTableAdapter
        Inherits ListeTableAdapter
        Public Sub New()
            MyBase.New("SELECT Matière FROM Matière")
        End Sub
    End Class

    Public Class CouleurTableAdapter
        Inherits ListeTableAdapter
        Public Sub New()
            MyBase.New("SELECT Couleur FROM Couleur")
        End Sub
    End Class

    Public Class CategorieTableAdapter
        Inherits ListeTableAdapter
        Public Sub New()
            MyBase.New("SELECT Categorie FROM Categorie")
        End Sub
    End Class

    Public Class EtatTableAdapter
        Inherits ListeTableAdapter
        Public Sub New()
            MyBase.New("SELECT Etat FROM Etat")
        End Sub
    End Class

    Public Class DateTableAdapter
        Inherits ListeTableAdapter
        Public Sub New()
            MyBase.New("SELECT [Date] FROM [Date]")
        End Sub
    End Class

    'The collections: one row each with its name (COL_TYPE) and the highest number used (Seq).
    Public Class SequenceTableAdapter
        Inherits ListeTableAdapter
        Public Sub New()
            MyBase.New("SELECT Seq, COL_TYPE, Commentaire FROM `Sequence`")
        End Sub

        'Nothing when the collection has no row.
        Public Overridable Function MaxSeq(ByVal COL_TYPE As String) As Global.System.Nullable(Of Integer)
            Dim returnValue As Object = Me.Executer("SELECT MAX(Seq) FROM `Sequence` WHERE (COL_TYPE = ?) HAVING COUNT(*) > 0", true, COL_TYPE)
            If ((returnValue Is Nothing) OrElse (returnValue.GetType Is GetType(Global.System.DBNull))) Then
                Return New Global.System.Nullable(Of Integer)()
            End If
            Return New Global.System.Nullable(Of Integer)(CType(returnValue, Integer))
        End Function

        Public Overridable Function CreerNewCollection(ByVal Seq As Global.System.Nullable(Of Integer), ByVal COL_TYPE As String, ByVal Commentaire As String) As Integer
            Return Me.Executer("INSERT INTO `Sequence` (Seq, COL_TYPE, Commentaire) VALUES (?, ?, ?)", false, Seq, COL_TYPE, Commentaire)
        End Function

        Public Overridable Function MettreAJourSequence(ByVal Seq As Global.System.Nullable(Of Integer), ByVal COL_TYPE As String) As Integer
            Return Me.Executer("UPDATE `Sequence` SET Seq = ? WHERE (COL_TYPE = ?)", false, Seq, COL_TYPE)
        End Function

        Public Overridable Function DeleteCollec(ByVal COL_TYPE As String) As Integer
            Return Me.Executer("DELETE FROM `Sequence` WHERE (COL_TYPE = ?)", false, COL_TYPE)
        End Function

        Public Overridable Function RenommerSequence(ByVal COL_TYPE As String, ByVal Commentaire As String, ByVal Original_COL_TYPE As String) As Integer
            Return Me.Executer("UPDATE `Sequence` SET COL_TYPE = ?, Commentaire = ? WHERE (COL_TYPE = ?)", false, COL_TYPE, Commentaire, Original_COL_TYPE)
        End Function
    End Class
End Namespace
