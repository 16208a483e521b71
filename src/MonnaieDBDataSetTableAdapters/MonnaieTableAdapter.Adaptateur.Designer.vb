Option Strict Off
Option Explicit On

Namespace MonnaieDBDataSetTableAdapters

    'Connection, adapter, Fill and Update of the films table; the commands are in the other pieces (their SQL in MonnaieTableAdapter.Designer.vb, Insert and Update in InsertUpdate, the other queries in Requetes).
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true)>  _
    Partial Public Class MonnaieTableAdapter
        Inherits Global.System.ComponentModel.Component

        Private WithEvents _adapter As Global.System.Data.OleDb.OleDbDataAdapter
        Private _connection As Global.System.Data.OleDb.OleDbConnection
        Private _commandCollection() As Global.System.Data.OleDb.OleDbCommand
        Private _clearBeforeFill As Boolean

        'The columns of the table, in the order of the main SELECT.
        Private Shared ReadOnly Colonnes() As String = {"Seq", "COL_TYPE", "Pays", "Devises", "Valeur estimée", "Matière", "Epoque", "Notes", "Avers", "NbTirage", "Qtite", "Diametre", "Poid", "Position", "Possession", "Categorie", "DateAcquisition", "Particularite", "Etat", "Percee", "Graveur", "Perso", "Classeur", "CommPerso", "Aacheter", "Prété", "PrétéLe", "Année", "Chemin", "Perso5", "Page", "Rangee"}

        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub

        Protected Friend ReadOnly Property Adapter() As Global.System.Data.OleDb.OleDbDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property

        Friend Property Connection() As Global.System.Data.OleDb.OleDbConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me._connection = New Global.System.Data.OleDb.OleDbConnection()
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me._commandCollection) Is Nothing) Then
                    For Each commande As Global.System.Data.OleDb.OleDbCommand In Me._commandCollection
                        If (Not (commande) Is Nothing) Then commande.Connection = value
                    Next
                End If
                If (Not (Me._adapter) Is Nothing) Then
                    Me._adapter.InsertCommand.Connection = value
                    Me._adapter.DeleteCommand.Connection = value
                    Me._adapter.UpdateCommand.Connection = value
                End If
            End Set
        End Property

        Protected ReadOnly Property CommandCollection() As Global.System.Data.OleDb.OleDbCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property

        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property

        Private Shared Function Crochets(ByVal colonne As String) As String
            If colonne.Contains(" ") Or colonne = "Position" Then Return "[" & colonne & "]"
            Return colonne
        End Function

        Private Shared Function TypeColonne(ByVal colonne As String) As Global.System.Data.OleDb.OleDbType
            Select Case colonne
                Case "Seq", "Qtite", "Position", "Possession", "Percee", "Aacheter", "Prété"
                    Return Global.System.Data.OleDb.OleDbType.[Integer]
                Case "DateAcquisition", "PrétéLe"
                    Return Global.System.Data.OleDb.OleDbType.[Date]
                Case "Avers"
                    Return Global.System.Data.OleDb.OleDbType.LongVarBinary
                Case "Notes", "CommPerso"
                    Return Global.System.Data.OleDb.OleDbType.LongVarWChar
                Case Else
                    Return Global.System.Data.OleDb.OleDbType.WChar
            End Select
        End Function

        Private Shared Function Parametre(ByVal nom As String, ByVal colonne As String, ByVal version As Global.System.Data.DataRowVersion, ByVal siNul As Boolean) As Global.System.Data.OleDb.OleDbParameter
            Dim type As Global.System.Data.OleDb.OleDbType = TypeColonne(colonne)
            If siNul Then type = Global.System.Data.OleDb.OleDbType.[Integer]
            Return New Global.System.Data.OleDb.OleDbParameter(nom, type, 0, Global.System.Data.ParameterDirection.Input, CType(0,Byte), CType(0,Byte), colonne, version, siNul, Nothing)
        End Function

        'WHERE of the Update and Delete commands: the original Seq, then an IsNull/Original pair
        'for each other column but the long ones (Notes, Avers, CommPerso).
        Private Shared Function ConditionOriginale(ByVal commande As Global.System.Data.OleDb.OleDbCommand) As String
            Dim condition As String = "(Seq = ?)"
            commande.Parameters.Add(Parametre("Original_Seq", "Seq", Global.System.Data.DataRowVersion.Original, false))
            For Each colonne As String In Colonnes
                If colonne = "Seq" Or colonne = "Notes" Or colonne = "Avers" Or colonne = "CommPerso" Then Continue For
                condition &= " AND ((? = 1 AND " & Crochets(colonne) & " IS NULL) OR (" & Crochets(colonne) & " = ?))"
                commande.Parameters.Add(Parametre("IsNull_" & colonne, colonne, Global.System.Data.DataRowVersion.Original, true))
                commande.Parameters.Add(Parametre("Original_" & colonne, colonne, Global.System.Data.DataRowVersion.Original, false))
            Next
            Return condition
        End Function

        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.OleDb.OleDbDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Monnaie"
            For Each colonne As String In Colonnes
                tableMapping.ColumnMappings.Add(colonne, colonne)
            Next
            Me._adapter.TableMappings.Add(tableMapping)
            Dim liste As String = String.Join(", ", Array.ConvertAll(Colonnes, AddressOf Crochets))
            Me._adapter.InsertCommand = New Global.System.Data.OleDb.OleDbCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO `Monnaie` (" & liste & ") VALUES (" & String.Join(", ", Array.ConvertAll(Colonnes, Function(c) "?")) & ")"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand = New Global.System.Data.OleDb.OleDbCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            For Each colonne As String In Colonnes
                Me._adapter.InsertCommand.Parameters.Add(Parametre(colonne, colonne, Global.System.Data.DataRowVersion.Current, false))
                Me._adapter.UpdateCommand.Parameters.Add(Parametre(colonne, colonne, Global.System.Data.DataRowVersion.Current, false))
            Next
            Me._adapter.UpdateCommand.CommandText = "UPDATE `Monnaie` SET " & String.Join(", ", Array.ConvertAll(Colonnes, Function(c) Crochets(c) & " = ?")) & " WHERE (" & ConditionOriginale(Me._adapter.UpdateCommand) & ")"
            Me._adapter.DeleteCommand = New Global.System.Data.OleDb.OleDbCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM `Monnaie` WHERE (" & ConditionOriginale(Me._adapter.DeleteCommand) & ")"
        End Sub

        'Fills the table with the rows of a command of InitCommandCollection, its parameters given in order.
        Private Function FillByCommande(ByVal index As Integer, ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal ParamArray valeurs() As Object) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(index)
            For i As Integer = 0 To valeurs.Length - 1
                If (valeurs(i) Is Nothing) Then
                    Me.Adapter.SelectCommand.Parameters(i).Value = Global.System.DBNull.Value
                Else
                    Me.Adapter.SelectCommand.Parameters(i).Value = valeurs(i)
                End If
            Next
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Return Me.Adapter.Fill(dataTable)
        End Function

        Public Overloads Overridable Function Fill(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable) As Integer
            Return Me.FillByCommande(0, dataTable)
        End Function

        Public Overloads Overridable Function GetData() As MonnaieDBDataSet.MonnaieDataTable
            Dim dataTable As MonnaieDBDataSet.MonnaieDataTable = New MonnaieDBDataSet.MonnaieDataTable()
            Me.FillByCommande(0, dataTable)
            Return dataTable
        End Function

        Public Overloads Overridable Function FillByAll(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable) As Integer
            Return Me.FillByCommande(5, dataTable)
        End Function

        Public Overloads Overridable Function FillByAnnee(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal Année As String, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(6, dataTable, Année, COL_TYPE)
        End Function

        Public Overloads Overridable Function FillByCategorie(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal Categorie As String, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(7, dataTable, Categorie, COL_TYPE)
        End Function

        Public Overloads Overridable Function FillByCOLLECTYPE(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(9, dataTable, COL_TYPE)
        End Function

        Public Overloads Overridable Function FillByDiametre(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal Diametre As String, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(11, dataTable, Diametre, COL_TYPE)
        End Function

        Public Overloads Overridable Function FillByDouble(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal Percee As String, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(12, dataTable, Percee, COL_TYPE)
        End Function

        'Seq and Particularite of a collection's records, ordered by title (command 25).
        Public Overloads Overridable Function FillByOrdreTitre(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(25, dataTable, COL_TYPE)
        End Function

        Public Overloads Overridable Function FillByParticularite(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal Particularite As String, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(14, dataTable, Particularite, COL_TYPE)
        End Function

        Public Overloads Overridable Function FillByPays(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal Pays As String, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(15, dataTable, Pays, COL_TYPE)
        End Function

        Public Overloads Overridable Function FillByPossession(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal Possession As String, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(17, dataTable, Possession, COL_TYPE)
        End Function

        Public Overloads Overridable Function FillByRequeteComplexe(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal Etat As String, ByVal Possession As String, ByVal Possession1 As String, ByVal Matière As String, ByVal Epoque As String, ByVal Année As String, ByVal Percee As String, ByVal Percee1 As String, ByVal NbTirage As String, ByVal Categorie As String, ByVal Diametre As String, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(18, dataTable, Etat, Possession, Possession1, Matière, Epoque, Année, Percee, Percee1, NbTirage, Categorie, Diametre, COL_TYPE)
        End Function

        Public Overloads Overridable Function FillByTheme(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable, ByVal Matière As String, ByVal COL_TYPE As String) As Integer
            Return Me.FillByCommande(20, dataTable, Matière, COL_TYPE)
        End Function

        Public Overloads Overridable Function Update(ByVal dataTable As MonnaieDBDataSet.MonnaieDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function

        Public Overloads Overridable Function Update(ByVal dataSet As MonnaieDBDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Monnaie")
        End Function

        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function

        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
    End Class
End Namespace
