Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Periode_hrs_norm_renumDataSet
    Inherits DataSet

    Private tableperiode_hrs_norm_renum As periode_hrs_norm_renumDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Periode_hrs_norm_renumDataSet"
        Me.Namespace = "http://tempuri.org/Periode_hrs_norm_renumDataSet.xsd"
        Me.tableperiode_hrs_norm_renum = New periode_hrs_norm_renumDataTable
        MyBase.Tables.Add(Me.tableperiode_hrs_norm_renum)
    End Sub

    Public ReadOnly Property periode_hrs_norm_renum() As periode_hrs_norm_renumDataTable
        Get
            Return Me.tableperiode_hrs_norm_renum
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class periode_hrs_norm_renumDataTable
        Inherits TypedTableBase(Of periode_hrs_norm_renumRow)

        Friend columnGroupe_avantage_id, columnHrs_norm_id, columnHrs_norm_desc, columnnombr_hrs_jour, columnnombr_jrs_semaine, columnnombr_sem_an As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "periode_hrs_norm_renum"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function Newperiode_hrs_norm_renumRow() As periode_hrs_norm_renumRow
            Return CType(Me.NewRow,periode_hrs_norm_renumRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As periode_hrs_norm_renumDataTable = CType(MyBase.Clone,periode_hrs_norm_renumDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New periode_hrs_norm_renumDataTable
        End Function

        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnHrs_norm_id = MyBase.Columns("Hrs_norm_id")
            Me.columnHrs_norm_desc = MyBase.Columns("Hrs_norm_desc")
            Me.columnnombr_hrs_jour = MyBase.Columns("nombr_hrs_jour")
            Me.columnnombr_jrs_semaine = MyBase.Columns("nombr_jrs_semaine")
            Me.columnnombr_sem_an = MyBase.Columns("nombr_sem_an")
        End Sub

        Private Sub InitClass()
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnHrs_norm_id = MyBase.Columns.Add("Hrs_norm_id", GetType(Integer))
            Me.columnHrs_norm_desc = MyBase.Columns.Add("Hrs_norm_desc", GetType(String))
            Me.columnnombr_hrs_jour = MyBase.Columns.Add("nombr_hrs_jour", GetType(Decimal))
            Me.columnnombr_jrs_semaine = MyBase.Columns.Add("nombr_jrs_semaine", GetType(Decimal))
            Me.columnnombr_sem_an = MyBase.Columns.Add("nombr_sem_an", GetType(Decimal))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnHrs_norm_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnHrs_norm_id.AutoIncrement = true
            Me.columnHrs_norm_id.AutoIncrementSeed = -1
            Me.columnHrs_norm_id.AutoIncrementStep = -1
            Me.columnHrs_norm_id.AllowDBNull = false
            Me.columnHrs_norm_desc.AllowDBNull = false
            Me.columnnombr_hrs_jour.AllowDBNull = false
            Me.columnnombr_jrs_semaine.AllowDBNull = false
            Me.columnnombr_sem_an.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New periode_hrs_norm_renumRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(periode_hrs_norm_renumRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class periode_hrs_norm_renumRow
        Inherits DataRow

        Private tableperiode_hrs_norm_renum As periode_hrs_norm_renumDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableperiode_hrs_norm_renum = CType(Me.Table,periode_hrs_norm_renumDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.columnGroupe_avantage_id),Integer)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property Hrs_norm_id() As Integer
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.columnHrs_norm_id),Integer)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.columnHrs_norm_id) = value
            End Set
        End Property

        Public Property Hrs_norm_desc() As String
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.columnHrs_norm_desc),String)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.columnHrs_norm_desc) = value
            End Set
        End Property

        Public Property nombr_hrs_jour() As Decimal
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.columnnombr_hrs_jour),Decimal)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.columnnombr_hrs_jour) = value
            End Set
        End Property

        Public Property nombr_jrs_semaine() As Decimal
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.columnnombr_jrs_semaine),Decimal)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.columnnombr_jrs_semaine) = value
            End Set
        End Property

        Public Property nombr_sem_an() As Decimal
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.columnnombr_sem_an),Decimal)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.columnnombr_sem_an) = value
            End Set
        End Property
    End Class
End Class
