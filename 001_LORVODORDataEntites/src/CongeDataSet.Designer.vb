Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class CongeDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableConge As CongeDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Conge() As CongeDataTable
        Get
            Return Me.tableConge
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "CongeDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/CongeDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableConge = New CongeDataTable
        MyBase.Tables.Add(Me.tableConge)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class CongeDataTable
        Inherits Global.System.Data.TypedTableBase(Of CongeRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnferie_vac01 As Global.System.Data.DataColumn
        
        Private columnferie_vac02 As Global.System.Data.DataColumn
        
        Private columnferie_vac03 As Global.System.Data.DataColumn
        
        Private columnferie_vac04 As Global.System.Data.DataColumn
        
        Private columnferie_vac05 As Global.System.Data.DataColumn
        
        Private columnferie_vac06 As Global.System.Data.DataColumn
        
        Private columnferie_vac07 As Global.System.Data.DataColumn
        
        Private columnferie_vac08 As Global.System.Data.DataColumn
        
        Private columnferie_vac09 As Global.System.Data.DataColumn
        
        Private columnferie_vac10 As Global.System.Data.DataColumn
        
        Private columnferie_vac11 As Global.System.Data.DataColumn
        
        Private columnferie_vac12 As Global.System.Data.DataColumn
        
        Private columnferie_vac13 As Global.System.Data.DataColumn
        
        Private columnferie_vac14 As Global.System.Data.DataColumn
        
        Private columnferie_vac15 As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Conge"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac01Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac01
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac02Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac02
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac03Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac03
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac04Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac04
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac05Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac05
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac06Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac06
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac07Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac07
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac08Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac08
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac09Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac09
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac10
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac11Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac11
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac12
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac13Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac13
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac14Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac14
            End Get
        End Property
        
        Public ReadOnly Property ferie_vac15Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnferie_vac15
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CongeDataTable = CType(MyBase.Clone,CongeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CongeDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnferie_vac01 = MyBase.Columns("ferie_vac01")
            Me.columnferie_vac02 = MyBase.Columns("ferie_vac02")
            Me.columnferie_vac03 = MyBase.Columns("ferie_vac03")
            Me.columnferie_vac04 = MyBase.Columns("ferie_vac04")
            Me.columnferie_vac05 = MyBase.Columns("ferie_vac05")
            Me.columnferie_vac06 = MyBase.Columns("ferie_vac06")
            Me.columnferie_vac07 = MyBase.Columns("ferie_vac07")
            Me.columnferie_vac08 = MyBase.Columns("ferie_vac08")
            Me.columnferie_vac09 = MyBase.Columns("ferie_vac09")
            Me.columnferie_vac10 = MyBase.Columns("ferie_vac10")
            Me.columnferie_vac11 = MyBase.Columns("ferie_vac11")
            Me.columnferie_vac12 = MyBase.Columns("ferie_vac12")
            Me.columnferie_vac13 = MyBase.Columns("ferie_vac13")
            Me.columnferie_vac14 = MyBase.Columns("ferie_vac14")
            Me.columnferie_vac15 = MyBase.Columns("ferie_vac15")
        End Sub
        
        Private Sub InitClass()
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnferie_vac01 = New Global.System.Data.DataColumn("ferie_vac01", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac01)
            Me.columnferie_vac02 = New Global.System.Data.DataColumn("ferie_vac02", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac02)
            Me.columnferie_vac03 = New Global.System.Data.DataColumn("ferie_vac03", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac03)
            Me.columnferie_vac04 = New Global.System.Data.DataColumn("ferie_vac04", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac04)
            Me.columnferie_vac05 = New Global.System.Data.DataColumn("ferie_vac05", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac05)
            Me.columnferie_vac06 = New Global.System.Data.DataColumn("ferie_vac06", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac06)
            Me.columnferie_vac07 = New Global.System.Data.DataColumn("ferie_vac07", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac07)
            Me.columnferie_vac08 = New Global.System.Data.DataColumn("ferie_vac08", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac08)
            Me.columnferie_vac09 = New Global.System.Data.DataColumn("ferie_vac09", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac09)
            Me.columnferie_vac10 = New Global.System.Data.DataColumn("ferie_vac10", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac10)
            Me.columnferie_vac11 = New Global.System.Data.DataColumn("ferie_vac11", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac11)
            Me.columnferie_vac12 = New Global.System.Data.DataColumn("ferie_vac12", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac12)
            Me.columnferie_vac13 = New Global.System.Data.DataColumn("ferie_vac13", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac13)
            Me.columnferie_vac14 = New Global.System.Data.DataColumn("ferie_vac14", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac14)
            Me.columnferie_vac15 = New Global.System.Data.DataColumn("ferie_vac15", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnferie_vac15)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnGroupe_avantage_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnGroupe_avantage_id.Unique = true
            Me.columnferie_vac01.AllowDBNull = false
            Me.columnferie_vac02.AllowDBNull = false
            Me.columnferie_vac03.AllowDBNull = false
            Me.columnferie_vac04.AllowDBNull = false
            Me.columnferie_vac05.AllowDBNull = false
            Me.columnferie_vac06.AllowDBNull = false
            Me.columnferie_vac07.AllowDBNull = false
            Me.columnferie_vac08.AllowDBNull = false
            Me.columnferie_vac09.AllowDBNull = false
            Me.columnferie_vac10.AllowDBNull = false
            Me.columnferie_vac11.AllowDBNull = false
            Me.columnferie_vac12.AllowDBNull = false
            Me.columnferie_vac13.AllowDBNull = false
            Me.columnferie_vac14.AllowDBNull = false
            Me.columnferie_vac15.AllowDBNull = false
        End Sub
        
        Public Function NewCongeRow() As CongeRow
            Return CType(Me.NewRow,CongeRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CongeRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CongeRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class CongeRow
        Inherits Global.System.Data.DataRow
        
        Private tableConge As CongeDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableConge = CType(Me.Table,CongeDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableConge.Groupe_avantage_idColumn),Integer)
            End Get
            Set
                Me(Me.tableConge.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property ferie_vac01() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac01Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac01Column) = value
            End Set
        End Property
        
        Public Property ferie_vac02() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac02Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac02Column) = value
            End Set
        End Property
        
        Public Property ferie_vac03() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac03Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac03Column) = value
            End Set
        End Property
        
        Public Property ferie_vac04() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac04Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac04Column) = value
            End Set
        End Property
        
        Public Property ferie_vac05() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac05Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac05Column) = value
            End Set
        End Property
        
        Public Property ferie_vac06() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac06Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac06Column) = value
            End Set
        End Property
        
        Public Property ferie_vac07() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac07Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac07Column) = value
            End Set
        End Property
        
        Public Property ferie_vac08() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac08Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac08Column) = value
            End Set
        End Property
        
        Public Property ferie_vac09() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac09Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac09Column) = value
            End Set
        End Property
        
        Public Property ferie_vac10() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac10Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac10Column) = value
            End Set
        End Property
        
        Public Property ferie_vac11() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac11Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac11Column) = value
            End Set
        End Property
        
        Public Property ferie_vac12() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac12Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac12Column) = value
            End Set
        End Property
        
        Public Property ferie_vac13() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac13Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac13Column) = value
            End Set
        End Property
        
        Public Property ferie_vac14() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac14Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac14Column) = value
            End Set
        End Property
        
        Public Property ferie_vac15() As Boolean
            Get
                Return CType(Me(Me.tableConge.ferie_vac15Column),Boolean)
            End Get
            Set
                Me(Me.tableConge.ferie_vac15Column) = value
            End Set
        End Property
    End Class
End Class
