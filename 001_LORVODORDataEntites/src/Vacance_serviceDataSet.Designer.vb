Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Vacance_serviceDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablevacance_service As vacance_serviceDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property vacance_service() As vacance_serviceDataTable
        Get
            Return Me.tablevacance_service
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Vacance_serviceDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Vacance_serviceDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tablevacance_service = New vacance_serviceDataTable
        MyBase.Tables.Add(Me.tablevacance_service)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class vacance_serviceDataTable
        Inherits Global.System.Data.TypedTableBase(Of vacance_serviceRow)
        
        Private columnvac_an_id As Global.System.Data.DataColumn
        
        Private columnvac_serv_id As Global.System.Data.DataColumn
        
        Private columnvac_nbr_an_min As Global.System.Data.DataColumn
        
        Private columnvac_nbr_an_max As Global.System.Data.DataColumn
        
        Private columnvac_nbr_sem As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "vacance_service"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property vac_an_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvac_an_id
            End Get
        End Property
        
        Public ReadOnly Property vac_serv_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvac_serv_id
            End Get
        End Property
        
        Public ReadOnly Property vac_nbr_an_minColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvac_nbr_an_min
            End Get
        End Property
        
        Public ReadOnly Property vac_nbr_an_maxColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvac_nbr_an_max
            End Get
        End Property
        
        Public ReadOnly Property vac_nbr_semColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvac_nbr_sem
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As vacance_serviceDataTable = CType(MyBase.Clone,vacance_serviceDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New vacance_serviceDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnvac_an_id = MyBase.Columns("vac_an_id")
            Me.columnvac_serv_id = MyBase.Columns("vac_serv_id")
            Me.columnvac_nbr_an_min = MyBase.Columns("vac_nbr_an_min")
            Me.columnvac_nbr_an_max = MyBase.Columns("vac_nbr_an_max")
            Me.columnvac_nbr_sem = MyBase.Columns("vac_nbr_sem")
        End Sub
        
        Private Sub InitClass()
            Me.columnvac_an_id = New Global.System.Data.DataColumn("vac_an_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvac_an_id)
            Me.columnvac_serv_id = New Global.System.Data.DataColumn("vac_serv_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvac_serv_id)
            Me.columnvac_nbr_an_min = New Global.System.Data.DataColumn("vac_nbr_an_min", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvac_nbr_an_min)
            Me.columnvac_nbr_an_max = New Global.System.Data.DataColumn("vac_nbr_an_max", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvac_nbr_an_max)
            Me.columnvac_nbr_sem = New Global.System.Data.DataColumn("vac_nbr_sem", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvac_nbr_sem)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnvac_serv_id}, true))
            Me.columnvac_an_id.AllowDBNull = false
            Me.columnvac_serv_id.AutoIncrement = true
            Me.columnvac_serv_id.AutoIncrementSeed = -1
            Me.columnvac_serv_id.AutoIncrementStep = -1
            Me.columnvac_serv_id.AllowDBNull = false
            Me.columnvac_serv_id.Unique = true
            Me.columnvac_nbr_an_min.AllowDBNull = false
            Me.columnvac_nbr_an_max.AllowDBNull = false
            Me.columnvac_nbr_sem.AllowDBNull = false
        End Sub
        
        Public Function Newvacance_serviceRow() As vacance_serviceRow
            Return CType(Me.NewRow,vacance_serviceRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New vacance_serviceRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(vacance_serviceRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class vacance_serviceRow
        Inherits Global.System.Data.DataRow
        
        Private tablevacance_service As vacance_serviceDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablevacance_service = CType(Me.Table,vacance_serviceDataTable)
        End Sub
        
        Public Property vac_an_id() As Integer
            Get
                Return CType(Me(Me.tablevacance_service.vac_an_idColumn),Integer)
            End Get
            Set
                Me(Me.tablevacance_service.vac_an_idColumn) = value
            End Set
        End Property
        
        Public Property vac_serv_id() As Integer
            Get
                Return CType(Me(Me.tablevacance_service.vac_serv_idColumn),Integer)
            End Get
            Set
                Me(Me.tablevacance_service.vac_serv_idColumn) = value
            End Set
        End Property
        
        Public Property vac_nbr_an_min() As Decimal
            Get
                Return CType(Me(Me.tablevacance_service.vac_nbr_an_minColumn),Decimal)
            End Get
            Set
                Me(Me.tablevacance_service.vac_nbr_an_minColumn) = value
            End Set
        End Property
        
        Public Property vac_nbr_an_max() As Decimal
            Get
                Return CType(Me(Me.tablevacance_service.vac_nbr_an_maxColumn),Decimal)
            End Get
            Set
                Me(Me.tablevacance_service.vac_nbr_an_maxColumn) = value
            End Set
        End Property
        
        Public Property vac_nbr_sem() As Decimal
            Get
                Return CType(Me(Me.tablevacance_service.vac_nbr_semColumn),Decimal)
            End Get
            Set
                Me(Me.tablevacance_service.vac_nbr_semColumn) = value
            End Set
        End Property
    End Class
End Class
