Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Remun_flex_periodeDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableRemun_flex_periode As Remun_flex_periodeDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Remun_flex_periode() As Remun_flex_periodeDataTable
        Get
            Return Me.tableRemun_flex_periode
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Remun_flex_periodeDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Remun_flex_periodeDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableRemun_flex_periode = New Remun_flex_periodeDataTable
        MyBase.Tables.Add(Me.tableRemun_flex_periode)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Remun_flex_periodeDataTable
        Inherits Global.System.Data.TypedTableBase(Of Remun_flex_periodeRow)
        
        Private columnRemun_flex_id As Global.System.Data.DataColumn
        
        Private columnRemun_flex_periode_int As Global.System.Data.DataColumn
        
        Private columnremun_num_period As Global.System.Data.DataColumn
        
        Private columnremun_mnt_period As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Remun_flex_periode"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Remun_flex_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemun_flex_id
            End Get
        End Property
        
        Public ReadOnly Property Remun_flex_periode_intColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemun_flex_periode_int
            End Get
        End Property
        
        Public ReadOnly Property remun_num_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremun_num_period
            End Get
        End Property
        
        Public ReadOnly Property remun_mnt_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremun_mnt_period
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Remun_flex_periodeDataTable = CType(MyBase.Clone,Remun_flex_periodeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Remun_flex_periodeDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnRemun_flex_id = MyBase.Columns("Remun_flex_id")
            Me.columnRemun_flex_periode_int = MyBase.Columns("Remun_flex_periode_int")
            Me.columnremun_num_period = MyBase.Columns("remun_num_period")
            Me.columnremun_mnt_period = MyBase.Columns("remun_mnt_period")
        End Sub
        
        Private Sub InitClass()
            Me.columnRemun_flex_id = New Global.System.Data.DataColumn("Remun_flex_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemun_flex_id)
            Me.columnRemun_flex_periode_int = New Global.System.Data.DataColumn("Remun_flex_periode_int", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemun_flex_periode_int)
            Me.columnremun_num_period = New Global.System.Data.DataColumn("remun_num_period", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremun_num_period)
            Me.columnremun_mnt_period = New Global.System.Data.DataColumn("remun_mnt_period", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremun_mnt_period)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnRemun_flex_periode_int}, true))
            Me.columnRemun_flex_id.AllowDBNull = false
            Me.columnRemun_flex_periode_int.AutoIncrement = true
            Me.columnRemun_flex_periode_int.AutoIncrementSeed = -1
            Me.columnRemun_flex_periode_int.AutoIncrementStep = -1
            Me.columnRemun_flex_periode_int.AllowDBNull = false
            Me.columnRemun_flex_periode_int.Unique = true
            Me.columnremun_num_period.AllowDBNull = false
            Me.columnremun_mnt_period.AllowDBNull = false
        End Sub
        
        Public Function NewRemun_flex_periodeRow() As Remun_flex_periodeRow
            Return CType(Me.NewRow,Remun_flex_periodeRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Remun_flex_periodeRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Remun_flex_periodeRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Remun_flex_periodeRow
        Inherits Global.System.Data.DataRow
        
        Private tableRemun_flex_periode As Remun_flex_periodeDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableRemun_flex_periode = CType(Me.Table,Remun_flex_periodeDataTable)
        End Sub
        
        Public Property Remun_flex_id() As Integer
            Get
                Return CType(Me(Me.tableRemun_flex_periode.Remun_flex_idColumn),Integer)
            End Get
            Set
                Me(Me.tableRemun_flex_periode.Remun_flex_idColumn) = value
            End Set
        End Property
        
        Public Property Remun_flex_periode_int() As Integer
            Get
                Return CType(Me(Me.tableRemun_flex_periode.Remun_flex_periode_intColumn),Integer)
            End Get
            Set
                Me(Me.tableRemun_flex_periode.Remun_flex_periode_intColumn) = value
            End Set
        End Property
        
        Public Property remun_num_period() As Integer
            Get
                Return CType(Me(Me.tableRemun_flex_periode.remun_num_periodColumn),Integer)
            End Get
            Set
                Me(Me.tableRemun_flex_periode.remun_num_periodColumn) = value
            End Set
        End Property
        
        Public Property remun_mnt_period() As Decimal
            Get
                Return CType(Me(Me.tableRemun_flex_periode.remun_mnt_periodColumn),Decimal)
            End Get
            Set
                Me(Me.tableRemun_flex_periode.remun_mnt_periodColumn) = value
            End Set
        End Property
    End Class
End Class
