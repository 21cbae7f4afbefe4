Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class CongeDataSet
    Inherits DataSet

    Private tableConge As CongeDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "CongeDataSet"
        Me.Namespace = "http://tempuri.org/CongeDataSet.xsd"
        Me.tableConge = New CongeDataTable
        MyBase.Tables.Add(Me.tableConge)
    End Sub

    Public ReadOnly Property Conge() As CongeDataTable
        Get
            Return Me.tableConge
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class CongeDataTable
        Inherits TypedTableBase(Of CongeRow)

        Friend columnGroupe_avantage_id, columnferie_vac01, columnferie_vac02, columnferie_vac03, columnferie_vac04, columnferie_vac05, columnferie_vac06, columnferie_vac07, columnferie_vac08, columnferie_vac09, columnferie_vac10, columnferie_vac11, columnferie_vac12, columnferie_vac13, columnferie_vac14, columnferie_vac15 As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Conge"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewCongeRow() As CongeRow
            Return CType(Me.NewRow,CongeRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As CongeDataTable = CType(MyBase.Clone,CongeDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnferie_vac01 = MyBase.Columns.Add("ferie_vac01", GetType(Boolean))
            Me.columnferie_vac02 = MyBase.Columns.Add("ferie_vac02", GetType(Boolean))
            Me.columnferie_vac03 = MyBase.Columns.Add("ferie_vac03", GetType(Boolean))
            Me.columnferie_vac04 = MyBase.Columns.Add("ferie_vac04", GetType(Boolean))
            Me.columnferie_vac05 = MyBase.Columns.Add("ferie_vac05", GetType(Boolean))
            Me.columnferie_vac06 = MyBase.Columns.Add("ferie_vac06", GetType(Boolean))
            Me.columnferie_vac07 = MyBase.Columns.Add("ferie_vac07", GetType(Boolean))
            Me.columnferie_vac08 = MyBase.Columns.Add("ferie_vac08", GetType(Boolean))
            Me.columnferie_vac09 = MyBase.Columns.Add("ferie_vac09", GetType(Boolean))
            Me.columnferie_vac10 = MyBase.Columns.Add("ferie_vac10", GetType(Boolean))
            Me.columnferie_vac11 = MyBase.Columns.Add("ferie_vac11", GetType(Boolean))
            Me.columnferie_vac12 = MyBase.Columns.Add("ferie_vac12", GetType(Boolean))
            Me.columnferie_vac13 = MyBase.Columns.Add("ferie_vac13", GetType(Boolean))
            Me.columnferie_vac14 = MyBase.Columns.Add("ferie_vac14", GetType(Boolean))
            Me.columnferie_vac15 = MyBase.Columns.Add("ferie_vac15", GetType(Boolean))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnGroupe_avantage_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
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

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New CongeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(CongeRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class CongeRow
        Inherits DataRow

        Private tableConge As CongeDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableConge = CType(Me.Table,CongeDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableConge.columnGroupe_avantage_id),Integer)
            End Get
            Set
                Me(Me.tableConge.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property ferie_vac01() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac01),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac01) = value
            End Set
        End Property

        Public Property ferie_vac02() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac02),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac02) = value
            End Set
        End Property

        Public Property ferie_vac03() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac03),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac03) = value
            End Set
        End Property

        Public Property ferie_vac04() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac04),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac04) = value
            End Set
        End Property

        Public Property ferie_vac05() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac05),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac05) = value
            End Set
        End Property

        Public Property ferie_vac06() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac06),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac06) = value
            End Set
        End Property

        Public Property ferie_vac07() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac07),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac07) = value
            End Set
        End Property

        Public Property ferie_vac08() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac08),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac08) = value
            End Set
        End Property

        Public Property ferie_vac09() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac09),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac09) = value
            End Set
        End Property

        Public Property ferie_vac10() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac10),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac10) = value
            End Set
        End Property

        Public Property ferie_vac11() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac11),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac11) = value
            End Set
        End Property

        Public Property ferie_vac12() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac12),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac12) = value
            End Set
        End Property

        Public Property ferie_vac13() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac13),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac13) = value
            End Set
        End Property

        Public Property ferie_vac14() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac14),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac14) = value
            End Set
        End Property

        Public Property ferie_vac15() As Boolean
            Get
                Return CType(Me(Me.tableConge.columnferie_vac15),Boolean)
            End Get
            Set
                Me(Me.tableConge.columnferie_vac15) = value
            End Set
        End Property
    End Class
End Class
