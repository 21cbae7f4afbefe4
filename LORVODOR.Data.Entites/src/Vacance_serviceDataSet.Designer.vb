Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Vacance_serviceDataSet
    Inherits DataSet

    Private tablevacance_service As vacance_serviceDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Vacance_serviceDataSet"
        Me.Namespace = "http://tempuri.org/Vacance_serviceDataSet.xsd"
        Me.tablevacance_service = New vacance_serviceDataTable
        MyBase.Tables.Add(Me.tablevacance_service)
    End Sub

    Public ReadOnly Property vacance_service() As vacance_serviceDataTable
        Get
            Return Me.tablevacance_service
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class vacance_serviceDataTable
        Inherits TypedTableBase(Of vacance_serviceRow)

        Friend columnvac_an_id, columnvac_serv_id, columnvac_nbr_an_min, columnvac_nbr_an_max, columnvac_nbr_sem As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "vacance_service"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function Newvacance_serviceRow() As vacance_serviceRow
            Return CType(Me.NewRow,vacance_serviceRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As vacance_serviceDataTable = CType(MyBase.Clone,vacance_serviceDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnvac_an_id = MyBase.Columns.Add("vac_an_id", GetType(Integer))
            Me.columnvac_serv_id = MyBase.Columns.Add("vac_serv_id", GetType(Integer))
            Me.columnvac_nbr_an_min = MyBase.Columns.Add("vac_nbr_an_min", GetType(Decimal))
            Me.columnvac_nbr_an_max = MyBase.Columns.Add("vac_nbr_an_max", GetType(Decimal))
            Me.columnvac_nbr_sem = MyBase.Columns.Add("vac_nbr_sem", GetType(Decimal))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnvac_serv_id}, true))
            Me.columnvac_an_id.AllowDBNull = false
            Me.columnvac_serv_id.AutoIncrement = true
            Me.columnvac_serv_id.AutoIncrementSeed = -1
            Me.columnvac_serv_id.AutoIncrementStep = -1
            Me.columnvac_serv_id.AllowDBNull = false
            Me.columnvac_nbr_an_min.AllowDBNull = false
            Me.columnvac_nbr_an_max.AllowDBNull = false
            Me.columnvac_nbr_sem.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New vacance_serviceRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(vacance_serviceRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class vacance_serviceRow
        Inherits DataRow

        Private tablevacance_service As vacance_serviceDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablevacance_service = CType(Me.Table,vacance_serviceDataTable)
        End Sub

        Public Property vac_an_id() As Integer
            Get
                Return CType(Me(Me.tablevacance_service.columnvac_an_id),Integer)
            End Get
            Set
                Me(Me.tablevacance_service.columnvac_an_id) = value
            End Set
        End Property

        Public Property vac_serv_id() As Integer
            Get
                Return CType(Me(Me.tablevacance_service.columnvac_serv_id),Integer)
            End Get
            Set
                Me(Me.tablevacance_service.columnvac_serv_id) = value
            End Set
        End Property

        Public Property vac_nbr_an_min() As Decimal
            Get
                Return CType(Me(Me.tablevacance_service.columnvac_nbr_an_min),Decimal)
            End Get
            Set
                Me(Me.tablevacance_service.columnvac_nbr_an_min) = value
            End Set
        End Property

        Public Property vac_nbr_an_max() As Decimal
            Get
                Return CType(Me(Me.tablevacance_service.columnvac_nbr_an_max),Decimal)
            End Get
            Set
                Me(Me.tablevacance_service.columnvac_nbr_an_max) = value
            End Set
        End Property

        Public Property vac_nbr_sem() As Decimal
            Get
                Return CType(Me(Me.tablevacance_service.columnvac_nbr_sem),Decimal)
            End Get
            Set
                Me(Me.tablevacance_service.columnvac_nbr_sem) = value
            End Set
        End Property
    End Class
End Class
