' Stand-in for the Jet OLE DB provider, built on SQLite (Mono.Data.Sqlite):
' a parameter. Only its position in the collection matters when binding;
' the name is kept for lookups.
Option Strict Off
Option Explicit On

Imports System.Data.Common

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Keeps a parameter's value, name, source column and OleDbType, and stores a null name or
    ''' source column as an empty string. Until OleDbType or DbType is set, the type is inferred
    ''' from Value on every read, and ResetDbType returns to that inferring state. DbType is always
    ''' derived from OleDbType, so setting DbType stores the nearest OleDbType.
    ''' </summary>
    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Private _type As OleDbType = OleDbType.VarWChar
        Private _typeSet As Boolean
        Private _name As String = ""
        Private _sourceColumn As String = ""

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType)
            ParameterName = name
            OleDbType = dataType
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer)
            Me.New(name, dataType)
            Me.Size = size
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer, sourceColumn As String)
            Me.New(name, dataType, size)
            Me.SourceColumn = sourceColumn
        End Sub

        ' The form written by the typed data set designer.
        Public Sub New(name As String, dataType As OleDbType, size As Integer, direction As ParameterDirection,
                       precision As Byte, scale As Byte, sourceColumn As String, sourceVersion As DataRowVersion,
                       sourceColumnNullMapping As Boolean, value As Object)
            Me.New(name, dataType, size, sourceColumn)
            Me.Direction = direction
            Me.Precision = precision
            Me.Scale = scale
            Me.SourceVersion = sourceVersion
            Me.SourceColumnNullMapping = sourceColumnNullMapping
            Me.Value = value
        End Sub

        Public Sub New(name As String, dataType As OleDbType, size As Integer, direction As ParameterDirection,
                       isNullable As Boolean, precision As Byte, scale As Byte, sourceColumn As String,
                       sourceVersion As DataRowVersion, value As Object)
            Me.New(name, dataType, size, direction, precision, scale, sourceColumn, sourceVersion, False, value)
            Me.IsNullable = isNullable
        End Sub

        Public Overrides Property Value As Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property Size As Integer
        Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property Precision As Byte
        Public Overrides Property Scale As Byte

        Public Overrides Property ParameterName As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = If(value, "")
            End Set
        End Property

        Public Overrides Property SourceColumn As String
            Get
                Return _sourceColumn
            End Get
            Set(value As String)
                _sourceColumn = If(value, "")
            End Set
        End Property

        ' When no type was given, it follows the value, as in OLE DB.
        Public Property OleDbType As OleDbType
            Get
                If _typeSet OrElse Value Is Nothing OrElse IsDBNull(Value) Then Return _type
                ' Inference here differs from the OLE DB provider in some cases. A DateTime value
                ' gives Date rather than DBTimeStamp. SByte and unsigned integer values fall
                ' through to VarWChar rather than TinyInt or the matching unsigned types.
                Select Case Type.GetTypeCode(Value.GetType())
                    Case TypeCode.Boolean : Return OleDbType.Boolean
                    Case TypeCode.Byte : Return OleDbType.UnsignedTinyInt
                    Case TypeCode.Int16 : Return OleDbType.SmallInt
                    Case TypeCode.Int32 : Return OleDbType.Integer
                    Case TypeCode.Int64 : Return OleDbType.BigInt
                    Case TypeCode.Single : Return OleDbType.Single
                    Case TypeCode.Double : Return OleDbType.Double
                    Case TypeCode.Decimal : Return OleDbType.Decimal
                    Case TypeCode.DateTime : Return OleDbType.Date
                End Select
                If TypeOf Value Is Byte() Then Return OleDbType.VarBinary
                If TypeOf Value Is Guid Then Return OleDbType.Guid
                Return OleDbType.VarWChar
            End Get
            Set(value As OleDbType)
                _type = value
                _typeSet = True
            End Set
        End Property

        Public Overrides Property DbType As DbType
            Get
                Select Case OleDbType
                    Case OleDbType.Boolean : Return DbType.Boolean
                    Case OleDbType.UnsignedTinyInt : Return DbType.Byte
                    Case OleDbType.TinyInt : Return DbType.SByte
                    Case OleDbType.SmallInt : Return DbType.Int16
                    Case OleDbType.Integer : Return DbType.Int32
                    Case OleDbType.BigInt : Return DbType.Int64
                    Case OleDbType.UnsignedSmallInt : Return DbType.UInt16
                    Case OleDbType.UnsignedInt : Return DbType.UInt32
                    Case OleDbType.UnsignedBigInt : Return DbType.UInt64
                    Case OleDbType.Single : Return DbType.Single
                    Case OleDbType.Double : Return DbType.Double
                    Case OleDbType.Currency : Return DbType.Currency
                    Case OleDbType.Decimal, OleDbType.Numeric, OleDbType.VarNumeric : Return DbType.Decimal
                    Case OleDbType.Date, OleDbType.DBTimeStamp, OleDbType.Filetime : Return DbType.DateTime
                    Case OleDbType.DBDate : Return DbType.Date
                    Case OleDbType.DBTime : Return DbType.Time
                    Case OleDbType.Guid : Return DbType.Guid
                    Case OleDbType.Binary, OleDbType.VarBinary, OleDbType.LongVarBinary : Return DbType.Binary
                    ' Char reads back as AnsiString, and WChar falls to String, where the OLE DB
                    ' provider gives AnsiStringFixedLength and StringFixedLength. So setting
                    ' DbType to either fixed-length type and reading it back gives the
                    ' variable-length one.
                    Case OleDbType.Char, OleDbType.VarChar, OleDbType.LongVarChar : Return DbType.AnsiString
                    Case OleDbType.Variant, OleDbType.IDispatch, OleDbType.IUnknown, OleDbType.PropVariant : Return DbType.Object
                    Case Else : Return DbType.String
                End Select
            End Get
            Set(value As DbType)
                Select Case value
                    Case DbType.Boolean : OleDbType = OleDbType.Boolean
                    Case DbType.Byte : OleDbType = OleDbType.UnsignedTinyInt
                    Case DbType.SByte : OleDbType = OleDbType.TinyInt
                    Case DbType.Int16 : OleDbType = OleDbType.SmallInt
                    Case DbType.Int32 : OleDbType = OleDbType.Integer
                    Case DbType.Int64 : OleDbType = OleDbType.BigInt
                    Case DbType.UInt16 : OleDbType = OleDbType.UnsignedSmallInt
                    Case DbType.UInt32 : OleDbType = OleDbType.UnsignedInt
                    Case DbType.UInt64 : OleDbType = OleDbType.UnsignedBigInt
                    Case DbType.Single : OleDbType = OleDbType.Single
                    Case DbType.Double : OleDbType = OleDbType.Double
                    Case DbType.Currency : OleDbType = OleDbType.Currency
                    Case DbType.Decimal, DbType.VarNumeric : OleDbType = OleDbType.Decimal
                    Case DbType.DateTime, DbType.DateTime2, DbType.DateTimeOffset : OleDbType = OleDbType.DBTimeStamp
                    Case DbType.Date : OleDbType = OleDbType.DBDate
                    Case DbType.Time : OleDbType = OleDbType.DBTime
                    Case DbType.Guid : OleDbType = OleDbType.Guid
                    Case DbType.Binary : OleDbType = OleDbType.VarBinary
                    Case DbType.AnsiString : OleDbType = OleDbType.VarChar
                    Case DbType.AnsiStringFixedLength : OleDbType = OleDbType.Char
                    Case DbType.StringFixedLength : OleDbType = OleDbType.WChar
                    Case DbType.Object : OleDbType = OleDbType.Variant
                    Case Else : OleDbType = OleDbType.VarWChar
                End Select
            End Set
        End Property

        Public Overrides Sub ResetDbType()
            _type = OleDbType.VarWChar
            _typeSet = False
        End Sub

        Public Overrides Function ToString() As String
            Return ParameterName
        End Function

    End Class

End Namespace
