Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Periode_hrs_norm_renumDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableperiode_hrs_norm_renum As periode_hrs_norm_renumDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property periode_hrs_norm_renum() As periode_hrs_norm_renumDataTable
        Get
            Return Me.tableperiode_hrs_norm_renum
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Periode_hrs_norm_renumDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Periode_hrs_norm_renumDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableperiode_hrs_norm_renum = New periode_hrs_norm_renumDataTable
        MyBase.Tables.Add(Me.tableperiode_hrs_norm_renum)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class periode_hrs_norm_renumDataTable
        Inherits Global.System.Data.TypedTableBase(Of periode_hrs_norm_renumRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnHrs_norm_id As Global.System.Data.DataColumn
        
        Private columnHrs_norm_desc As Global.System.Data.DataColumn
        
        Private columnnombr_hrs_jour As Global.System.Data.DataColumn
        
        Private columnnombr_jrs_semaine As Global.System.Data.DataColumn
        
        Private columnnombr_sem_an As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "periode_hrs_norm_renum"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property Hrs_norm_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHrs_norm_id
            End Get
        End Property
        
        Public ReadOnly Property Hrs_norm_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHrs_norm_desc
            End Get
        End Property
        
        Public ReadOnly Property nombr_hrs_jourColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombr_hrs_jour
            End Get
        End Property
        
        Public ReadOnly Property nombr_jrs_semaineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombr_jrs_semaine
            End Get
        End Property
        
        Public ReadOnly Property nombr_sem_anColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombr_sem_an
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As periode_hrs_norm_renumDataTable = CType(MyBase.Clone,periode_hrs_norm_renumDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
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
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnHrs_norm_id = New Global.System.Data.DataColumn("Hrs_norm_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHrs_norm_id)
            Me.columnHrs_norm_desc = New Global.System.Data.DataColumn("Hrs_norm_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHrs_norm_desc)
            Me.columnnombr_hrs_jour = New Global.System.Data.DataColumn("nombr_hrs_jour", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombr_hrs_jour)
            Me.columnnombr_jrs_semaine = New Global.System.Data.DataColumn("nombr_jrs_semaine", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombr_jrs_semaine)
            Me.columnnombr_sem_an = New Global.System.Data.DataColumn("nombr_sem_an", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombr_sem_an)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnHrs_norm_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnHrs_norm_id.AutoIncrement = true
            Me.columnHrs_norm_id.AutoIncrementSeed = -1
            Me.columnHrs_norm_id.AutoIncrementStep = -1
            Me.columnHrs_norm_id.AllowDBNull = false
            Me.columnHrs_norm_id.Unique = true
            Me.columnHrs_norm_desc.AllowDBNull = false
            Me.columnnombr_hrs_jour.AllowDBNull = false
            Me.columnnombr_jrs_semaine.AllowDBNull = false
            Me.columnnombr_sem_an.AllowDBNull = false
        End Sub
        
        Public Function Newperiode_hrs_norm_renumRow() As periode_hrs_norm_renumRow
            Return CType(Me.NewRow,periode_hrs_norm_renumRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New periode_hrs_norm_renumRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(periode_hrs_norm_renumRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class periode_hrs_norm_renumRow
        Inherits Global.System.Data.DataRow
        
        Private tableperiode_hrs_norm_renum As periode_hrs_norm_renumDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableperiode_hrs_norm_renum = CType(Me.Table,periode_hrs_norm_renumDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.Groupe_avantage_idColumn),Integer)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Hrs_norm_id() As Integer
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.Hrs_norm_idColumn),Integer)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.Hrs_norm_idColumn) = value
            End Set
        End Property
        
        Public Property Hrs_norm_desc() As String
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.Hrs_norm_descColumn),String)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.Hrs_norm_descColumn) = value
            End Set
        End Property
        
        Public Property nombr_hrs_jour() As Decimal
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.nombr_hrs_jourColumn),Decimal)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.nombr_hrs_jourColumn) = value
            End Set
        End Property
        
        Public Property nombr_jrs_semaine() As Decimal
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.nombr_jrs_semaineColumn),Decimal)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.nombr_jrs_semaineColumn) = value
            End Set
        End Property
        
        Public Property nombr_sem_an() As Decimal
            Get
                Return CType(Me(Me.tableperiode_hrs_norm_renum.nombr_sem_anColumn),Decimal)
            End Get
            Set
                Me(Me.tableperiode_hrs_norm_renum.nombr_sem_anColumn) = value
            End Set
        End Property
    End Class
End Class
