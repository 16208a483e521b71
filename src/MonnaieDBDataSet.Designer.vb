Option Strict Off
Option Explicit On

'Typed DataSet of the films database: one typed table per database table, with the columns
'of the database (names exact, accents included).
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("MonnaieDBDataSet")>  _
Partial Public Class MonnaieDBDataSet
    Inherits Global.System.Data.DataSet

    Private tableMonnaie As MonnaieDataTable
    Private tablePays As ListeDataTable
    Private tableDevises As ListeDataTable
    Private tableMatière As ListeDataTable
    Private tableCouleur As ListeDataTable
    Private tableCategorie As ListeDataTable
    Private tableEtat As ListeDataTable
    Private tableSequence As SequenceDataTable
    Private tableDate As ListeDataTable

    'Under Mono a binding converts a column's value to the control's property (a check box's
    'CheckState, a poster's Image) only through type converters: integers get one that knows enums,
    'and a NULL gives the property's empty value. Back the other way, an emptied date gives NULL
    '(Mono would store 01/01/0001).
    Shared Sub New()
        Global.System.ComponentModel.TypeDescriptor.AddAttributes(GetType(Integer), New Global.System.ComponentModel.TypeConverterAttribute(GetType(EntierConverter)))
        Global.System.ComponentModel.TypeDescriptor.AddAttributes(GetType(Global.System.DBNull), New Global.System.ComponentModel.TypeConverterAttribute(GetType(NulConverter)))
        Global.System.ComponentModel.TypeDescriptor.AddAttributes(GetType(Date), New Global.System.ComponentModel.TypeConverterAttribute(GetType(DateConverter)))
    End Sub

    Public Class DateConverter
        Inherits Global.System.ComponentModel.DateTimeConverter

        Public Overrides Function ConvertFrom(ByVal context As Global.System.ComponentModel.ITypeDescriptorContext, ByVal culture As Global.System.Globalization.CultureInfo, ByVal value As Object) As Object
            If TypeOf value Is String AndAlso Trim(value) = "" Then Return Global.System.DBNull.Value
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
    End Class

    Public Class NulConverter
        Inherits Global.System.ComponentModel.TypeConverter

        Public Overrides Function CanConvertTo(ByVal context As Global.System.ComponentModel.ITypeDescriptorContext, ByVal destinationType As Type) As Boolean
            Return destinationType IsNot GetType(String)
        End Function

        Public Overrides Function ConvertTo(ByVal context As Global.System.ComponentModel.ITypeDescriptorContext, ByVal culture As Global.System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As Type) As Object
            If destinationType Is GetType(String) Then Return ""
            If destinationType.IsValueType Then Return Activator.CreateInstance(destinationType)
            Return Nothing
        End Function
    End Class

    Public Class EntierConverter
        Inherits Global.System.ComponentModel.Int32Converter

        Public Overrides Function CanConvertTo(ByVal context As Global.System.ComponentModel.ITypeDescriptorContext, ByVal destinationType As Type) As Boolean
            Return destinationType.IsEnum OrElse MyBase.CanConvertTo(context, destinationType)
        End Function

        Public Overrides Function ConvertTo(ByVal context As Global.System.ComponentModel.ITypeDescriptorContext, ByVal culture As Global.System.Globalization.CultureInfo, ByVal value As Object, ByVal destinationType As Type) As Object
            If destinationType.IsEnum AndAlso TypeOf value Is Integer Then Return [Enum].ToObject(destinationType, value)
            Return MyBase.ConvertTo(context, culture, value, destinationType)
        End Function
    End Class

    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub

    Public ReadOnly Property Monnaie() As MonnaieDataTable
        Get
            Return Me.tableMonnaie
        End Get
    End Property

    Public ReadOnly Property Pays() As ListeDataTable
        Get
            Return Me.tablePays
        End Get
    End Property

    Public ReadOnly Property Devises() As ListeDataTable
        Get
            Return Me.tableDevises
        End Get
    End Property

    Public ReadOnly Property Matière() As ListeDataTable
        Get
            Return Me.tableMatière
        End Get
    End Property

    Public ReadOnly Property Couleur() As ListeDataTable
        Get
            Return Me.tableCouleur
        End Get
    End Property

    Public ReadOnly Property Categorie() As ListeDataTable
        Get
            Return Me.tableCategorie
        End Get
    End Property

    Public ReadOnly Property Etat() As ListeDataTable
        Get
            Return Me.tableEtat
        End Get
    End Property

    Public ReadOnly Property Sequence() As SequenceDataTable
        Get
            Return Me.tableSequence
        End Get
    End Property

    Public ReadOnly Property [Date]() As ListeDataTable
        Get
            Return Me.tableDate
        End Get
    End Property

    Private Sub InitClass()
        Me.DataSetName = "MonnaieDBDataSet"
        Me.EnforceConstraints = true
        Me.tableMonnaie = New MonnaieDataTable()
        Me.Tables.Add(Me.tableMonnaie)
        Me.tablePays = New ListeDataTable("Pays")
        Me.Tables.Add(Me.tablePays)
        Me.tableDevises = New ListeDataTable("Devises")
        Me.Tables.Add(Me.tableDevises)
        Me.tableMatière = New ListeDataTable("Matière")
        Me.Tables.Add(Me.tableMatière)
        Me.tableCouleur = New ListeDataTable("Couleur")
        Me.Tables.Add(Me.tableCouleur)
        Me.tableCategorie = New ListeDataTable("Categorie")
        Me.Tables.Add(Me.tableCategorie)
        Me.tableEtat = New ListeDataTable("Etat")
        Me.Tables.Add(Me.tableEtat)
        Me.tableSequence = New SequenceDataTable()
        Me.Tables.Add(Me.tableSequence)
        Me.tableDate = New ListeDataTable("Date")
        Me.Tables.Add(Me.tableDate)
    End Sub

    'The films: the 32 columns of the adapter's main SELECT, in its order; Seq is the key.
    <Global.System.Serializable()>  _
    Partial Public Class MonnaieDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Monnaie")
            Me.Columns.Add("Seq", GetType(Integer)).AllowDBNull = false
            For Each nom As String In New String() {"COL_TYPE", "Pays", "Devises", "Valeur estimée", "Matière", "Epoque", "Notes"}
                Me.Columns.Add(nom, GetType(String))
            Next
            Me.Columns.Add("Avers", GetType(Byte()))
            Me.Columns.Add("NbTirage", GetType(String))
            Me.Columns.Add("Qtite", GetType(Integer))
            Me.Columns.Add("Diametre", GetType(String))
            Me.Columns.Add("Poid", GetType(String))
            Me.Columns.Add("Position", GetType(Integer))
            Me.Columns.Add("Possession", GetType(Integer)).DefaultValue = 0
            Me.Columns.Add("Categorie", GetType(String))
            Me.Columns.Add("DateAcquisition", GetType(Date))
            Me.Columns.Add("Particularite", GetType(String))
            Me.Columns.Add("Etat", GetType(String))
            Me.Columns.Add("Percee", GetType(Integer)).DefaultValue = 0
            For Each nom As String In New String() {"Graveur", "Perso", "Classeur", "CommPerso"}
                Me.Columns.Add(nom, GetType(String))
            Next
            Me.Columns.Add("Aacheter", GetType(Integer)).DefaultValue = 0
            Me.Columns.Add("Prété", GetType(Integer)).DefaultValue = 0
            Me.Columns.Add("PrétéLe", GetType(Date))
            For Each nom As String In New String() {"Année", "Chemin", "Perso5", "Page", "Rangee"}
                Me.Columns.Add(nom, GetType(String))
            Next
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("Seq")}
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MonnaieDataTable()
        End Function
    End Class

    'A list behind a combo box: one text column named like its table.
    <Global.System.Serializable()>  _
    Partial Public Class ListeDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New
        End Sub

        Public Sub New(ByVal nom As String)
            MyBase.New(nom)
            Me.Columns.Add(nom, GetType(String))
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ListeDataTable()
        End Function
    End Class

    'One row per collection: its highest number (Seq) and its name (COL_TYPE).
    <Global.System.Serializable()>  _
    Partial Public Class SequenceDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Sequence")
            Me.Columns.Add("Seq", GetType(Integer))
            Me.Columns.Add("COL_TYPE", GetType(String))
            Me.Columns.Add("Commentaire", GetType(String))
        End Sub

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SequenceDataTable()
        End Function
    End Class
End Class
