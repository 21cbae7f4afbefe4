Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Autre_congeDataSet
    Inherits DataSet

    Private tableAutre_conge As Autre_congeDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Autre_congeDataSet"
        Me.Namespace = "http://tempuri.org/Autre_congeDataSet.xsd"
        Me.tableAutre_conge = New Autre_congeDataTable
        MyBase.Tables.Add(Me.tableAutre_conge)
    End Sub

    Public ReadOnly Property Autre_conge() As Autre_congeDataTable
        Get
            Return Me.tableAutre_conge
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Autre_congeDataTable
        Inherits TypedTableBase(Of Autre_congeRow)

        Friend columnGroupe_avantage_id, columnSous_type_avntg_id, columnAutre_conge_id, columnAutre_conge_desc, columnAutre_conge_nbr_jrs As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Autre_conge"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewAutre_congeRow() As Autre_congeRow
            Return CType(Me.NewRow,Autre_congeRow)
        End Function

        Public Sub AddAutre_congeRow(ByVal row As Autre_congeRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As Autre_congeDataTable = CType(MyBase.Clone,Autre_congeDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New Autre_congeDataTable
        End Function

        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnAutre_conge_id = MyBase.Columns("Autre_conge_id")
            Me.columnAutre_conge_desc = MyBase.Columns("Autre_conge_desc")
            Me.columnAutre_conge_nbr_jrs = MyBase.Columns("Autre_conge_nbr_jrs")
        End Sub

        Private Sub InitClass()
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnAutre_conge_id = MyBase.Columns.Add("Autre_conge_id", GetType(Integer))
            Me.columnAutre_conge_desc = MyBase.Columns.Add("Autre_conge_desc", GetType(String))
            Me.columnAutre_conge_nbr_jrs = MyBase.Columns.Add("Autre_conge_nbr_jrs", GetType(Decimal))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnAutre_conge_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_id.AllowDBNull = false
            Me.columnAutre_conge_id.AutoIncrement = true
            Me.columnAutre_conge_id.AutoIncrementSeed = -1
            Me.columnAutre_conge_id.AutoIncrementStep = -1
            Me.columnAutre_conge_id.AllowDBNull = false
            Me.columnAutre_conge_desc.AllowDBNull = false
            Me.columnAutre_conge_nbr_jrs.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Autre_congeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Autre_congeRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Autre_congeRow
        Inherits DataRow

        Private tableAutre_conge As Autre_congeDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableAutre_conge = CType(Me.Table,Autre_congeDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableAutre_conge.columnGroupe_avantage_id),Integer)
            End Get
            Set
                Me(Me.tableAutre_conge.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tableAutre_conge.columnSous_type_avntg_id),Integer)
            End Get
            Set
                Me(Me.tableAutre_conge.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property Autre_conge_id() As Integer
            Get
                Return CType(Me(Me.tableAutre_conge.columnAutre_conge_id),Integer)
            End Get
            Set
                Me(Me.tableAutre_conge.columnAutre_conge_id) = value
            End Set
        End Property

        Public Property Autre_conge_desc() As String
            Get
                Return CType(Me(Me.tableAutre_conge.columnAutre_conge_desc),String)
            End Get
            Set
                Me(Me.tableAutre_conge.columnAutre_conge_desc) = value
            End Set
        End Property

        Public Property Autre_conge_nbr_jrs() As Decimal
            Get
                Return CType(Me(Me.tableAutre_conge.columnAutre_conge_nbr_jrs),Decimal)
            End Get
            Set
                Me(Me.tableAutre_conge.columnAutre_conge_nbr_jrs) = value
            End Set
        End Property
    End Class
End Class
