Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Remun_flex_periodeDataSet
    Inherits DataSet

    Private tableRemun_flex_periode As Remun_flex_periodeDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Remun_flex_periodeDataSet"
        Me.Namespace = "http://tempuri.org/Remun_flex_periodeDataSet.xsd"
        Me.tableRemun_flex_periode = New Remun_flex_periodeDataTable
        MyBase.Tables.Add(Me.tableRemun_flex_periode)
    End Sub

    Public ReadOnly Property Remun_flex_periode() As Remun_flex_periodeDataTable
        Get
            Return Me.tableRemun_flex_periode
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Remun_flex_periodeDataTable
        Inherits TypedTableBase(Of Remun_flex_periodeRow)

        Friend columnRemun_flex_id, columnRemun_flex_periode_int, columnremun_num_period, columnremun_mnt_period As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Remun_flex_periode"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewRemun_flex_periodeRow() As Remun_flex_periodeRow
            Return CType(Me.NewRow,Remun_flex_periodeRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As Remun_flex_periodeDataTable = CType(MyBase.Clone,Remun_flex_periodeDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New Remun_flex_periodeDataTable
        End Function

        Friend Sub InitVars()
            Me.columnRemun_flex_id = MyBase.Columns("Remun_flex_id")
            Me.columnRemun_flex_periode_int = MyBase.Columns("Remun_flex_periode_int")
            Me.columnremun_num_period = MyBase.Columns("remun_num_period")
            Me.columnremun_mnt_period = MyBase.Columns("remun_mnt_period")
        End Sub

        Private Sub InitClass()
            Me.columnRemun_flex_id = MyBase.Columns.Add("Remun_flex_id", GetType(Integer))
            Me.columnRemun_flex_periode_int = MyBase.Columns.Add("Remun_flex_periode_int", GetType(Integer))
            Me.columnremun_num_period = MyBase.Columns.Add("remun_num_period", GetType(Integer))
            Me.columnremun_mnt_period = MyBase.Columns.Add("remun_mnt_period", GetType(Decimal))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnRemun_flex_periode_int}, true))
            Me.columnRemun_flex_id.AllowDBNull = false
            Me.columnRemun_flex_periode_int.AutoIncrement = true
            Me.columnRemun_flex_periode_int.AutoIncrementSeed = -1
            Me.columnRemun_flex_periode_int.AutoIncrementStep = -1
            Me.columnRemun_flex_periode_int.AllowDBNull = false
            Me.columnremun_num_period.AllowDBNull = false
            Me.columnremun_mnt_period.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Remun_flex_periodeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Remun_flex_periodeRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Remun_flex_periodeRow
        Inherits DataRow

        Private tableRemun_flex_periode As Remun_flex_periodeDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableRemun_flex_periode = CType(Me.Table,Remun_flex_periodeDataTable)
        End Sub

        Public Property Remun_flex_id() As Integer
            Get
                Return CType(Me(Me.tableRemun_flex_periode.columnRemun_flex_id),Integer)
            End Get
            Set
                Me(Me.tableRemun_flex_periode.columnRemun_flex_id) = value
            End Set
        End Property

        Public Property Remun_flex_periode_int() As Integer
            Get
                Return CType(Me(Me.tableRemun_flex_periode.columnRemun_flex_periode_int),Integer)
            End Get
            Set
                Me(Me.tableRemun_flex_periode.columnRemun_flex_periode_int) = value
            End Set
        End Property

        Public Property remun_num_period() As Integer
            Get
                Return CType(Me(Me.tableRemun_flex_periode.columnremun_num_period),Integer)
            End Get
            Set
                Me(Me.tableRemun_flex_periode.columnremun_num_period) = value
            End Set
        End Property

        Public Property remun_mnt_period() As Decimal
            Get
                Return CType(Me(Me.tableRemun_flex_periode.columnremun_mnt_period),Decimal)
            End Get
            Set
                Me(Me.tableRemun_flex_periode.columnremun_mnt_period) = value
            End Set
        End Property
    End Class
End Class
