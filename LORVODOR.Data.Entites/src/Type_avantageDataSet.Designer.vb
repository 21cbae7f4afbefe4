Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Type_avantageDataSet
    Inherits DataSet

    Private tableType_avantage As Type_avantageDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Type_avantageDataSet"
        Me.Namespace = "http://tempuri.org/Type_avantageDataSet.xsd"
        Me.tableType_avantage = New Type_avantageDataTable
        MyBase.Tables.Add(Me.tableType_avantage)
    End Sub

    Public ReadOnly Property Type_avantage() As Type_avantageDataTable
        Get
            Return Me.tableType_avantage
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Type_avantageDataTable
        Inherits TypedTableBase(Of Type_avantageRow)

        Friend columnType_avantage_id, columnType_avantage_desc As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Type_avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As Type_avantageDataTable = CType(MyBase.Clone,Type_avantageDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New Type_avantageDataTable
        End Function

        Friend Sub InitVars()
            Me.columnType_avantage_id = MyBase.Columns("Type_avantage_id")
            Me.columnType_avantage_desc = MyBase.Columns("Type_avantage_desc")
        End Sub

        Private Sub InitClass()
            Me.columnType_avantage_id = MyBase.Columns.Add("Type_avantage_id", GetType(Integer))
            Me.columnType_avantage_desc = MyBase.Columns.Add("Type_avantage_desc", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnType_avantage_id}, true))
            Me.columnType_avantage_id.AllowDBNull = false
            Me.columnType_avantage_desc.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Type_avantageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Type_avantageRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Type_avantageRow
        Inherits DataRow

        Private tableType_avantage As Type_avantageDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableType_avantage = CType(Me.Table,Type_avantageDataTable)
        End Sub

        Public Property Type_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableType_avantage.columnType_avantage_id),Integer)
            End Get
            Set
                Me(Me.tableType_avantage.columnType_avantage_id) = value
            End Set
        End Property

        Public Property Type_avantage_desc() As String
            Get
                Return CType(Me(Me.tableType_avantage.columnType_avantage_desc),String)
            End Get
            Set
                Me(Me.tableType_avantage.columnType_avantage_desc) = value
            End Set
        End Property
    End Class
End Class
