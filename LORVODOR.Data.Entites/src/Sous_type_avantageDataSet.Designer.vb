Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Sous_type_avantageDataSet
    Inherits DataSet

    Private tableSous_type_avantage As Sous_type_avantageDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Sous_type_avantageDataSet"
        Me.Namespace = "http://tempuri.org/Sous_type_avantageDataSet.xsd"
        Me.tableSous_type_avantage = New Sous_type_avantageDataTable
        MyBase.Tables.Add(Me.tableSous_type_avantage)
    End Sub

    Public ReadOnly Property Sous_type_avantage() As Sous_type_avantageDataTable
        Get
            Return Me.tableSous_type_avantage
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Sous_type_avantageDataTable
        Inherits TypedTableBase(Of Sous_type_avantageRow)

        Friend columnSous_type_avntg_id, columnType_avantage_id, columnSous_type_avntg_desc, columnType_avntg_type_donne As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Sous_type_avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As Sous_type_avantageDataTable = CType(MyBase.Clone,Sous_type_avantageDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New Sous_type_avantageDataTable
        End Function

        Friend Sub InitVars()
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnType_avantage_id = MyBase.Columns("Type_avantage_id")
            Me.columnSous_type_avntg_desc = MyBase.Columns("Sous_type_avntg_desc")
            Me.columnType_avntg_type_donne = MyBase.Columns("Type_avntg_type_donne")
        End Sub

        Private Sub InitClass()
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnType_avantage_id = MyBase.Columns.Add("Type_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_desc = MyBase.Columns.Add("Sous_type_avntg_desc", GetType(String))
            Me.columnType_avntg_type_donne = MyBase.Columns.Add("Type_avntg_type_donne", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnSous_type_avntg_id}, true))
            Me.columnSous_type_avntg_id.AllowDBNull = false
            Me.columnType_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_desc.AllowDBNull = false
            Me.columnType_avntg_type_donne.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Sous_type_avantageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Sous_type_avantageRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Sous_type_avantageRow
        Inherits DataRow

        Private tableSous_type_avantage As Sous_type_avantageDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableSous_type_avantage = CType(Me.Table,Sous_type_avantageDataTable)
        End Sub

        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tableSous_type_avantage.columnSous_type_avntg_id),Integer)
            End Get
            Set
                Me(Me.tableSous_type_avantage.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property Type_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableSous_type_avantage.columnType_avantage_id),Integer)
            End Get
            Set
                Me(Me.tableSous_type_avantage.columnType_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_desc() As String
            Get
                Return CType(Me(Me.tableSous_type_avantage.columnSous_type_avntg_desc),String)
            End Get
            Set
                Me(Me.tableSous_type_avantage.columnSous_type_avntg_desc) = value
            End Set
        End Property

        Public Property Type_avntg_type_donne() As Integer
            Get
                Return CType(Me(Me.tableSous_type_avantage.columnType_avntg_type_donne),Integer)
            End Get
            Set
                Me(Me.tableSous_type_avantage.columnType_avntg_type_donne) = value
            End Set
        End Property
    End Class
End Class
