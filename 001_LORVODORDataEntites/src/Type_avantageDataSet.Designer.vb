Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Type_avantageDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableType_avantage As Type_avantageDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Type_avantage() As Type_avantageDataTable
        Get
            Return Me.tableType_avantage
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Type_avantageDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Type_avantageDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableType_avantage = New Type_avantageDataTable
        MyBase.Tables.Add(Me.tableType_avantage)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Type_avantageDataTable
        Inherits Global.System.Data.TypedTableBase(Of Type_avantageRow)
        
        Private columnType_avantage_id As Global.System.Data.DataColumn
        
        Private columnType_avantage_desc As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Type_avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Type_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property Type_avantage_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_avantage_desc
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Type_avantageDataTable = CType(MyBase.Clone,Type_avantageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Type_avantageDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnType_avantage_id = MyBase.Columns("Type_avantage_id")
            Me.columnType_avantage_desc = MyBase.Columns("Type_avantage_desc")
        End Sub
        
        Private Sub InitClass()
            Me.columnType_avantage_id = New Global.System.Data.DataColumn("Type_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_avantage_id)
            Me.columnType_avantage_desc = New Global.System.Data.DataColumn("Type_avantage_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_avantage_desc)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnType_avantage_id}, true))
            Me.columnType_avantage_id.AllowDBNull = false
            Me.columnType_avantage_id.Unique = true
            Me.columnType_avantage_desc.AllowDBNull = false
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Type_avantageRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Type_avantageRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Type_avantageRow
        Inherits Global.System.Data.DataRow
        
        Private tableType_avantage As Type_avantageDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableType_avantage = CType(Me.Table,Type_avantageDataTable)
        End Sub
        
        Public Property Type_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableType_avantage.Type_avantage_idColumn),Integer)
            End Get
            Set
                Me(Me.tableType_avantage.Type_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Type_avantage_desc() As String
            Get
                Return CType(Me(Me.tableType_avantage.Type_avantage_descColumn),String)
            End Get
            Set
                Me(Me.tableType_avantage.Type_avantage_descColumn) = value
            End Set
        End Property
    End Class
End Class
