Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class PauseDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablePause As PauseDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Pause() As PauseDataTable
        Get
            Return Me.tablePause
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "PauseDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/PauseDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tablePause = New PauseDataTable
        MyBase.Tables.Add(Me.tablePause)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class PauseDataTable
        Inherits Global.System.Data.TypedTableBase(Of PauseRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnpause_debut_quart As Global.System.Data.DataColumn
        
        Private columnpause_repas As Global.System.Data.DataColumn
        
        Private columnpause_fin_quart As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Pause"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property pause_debut_quartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpause_debut_quart
            End Get
        End Property
        
        Public ReadOnly Property pause_repasColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpause_repas
            End Get
        End Property
        
        Public ReadOnly Property pause_fin_quartColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpause_fin_quart
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PauseDataTable = CType(MyBase.Clone,PauseDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PauseDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnpause_debut_quart = MyBase.Columns("pause_debut_quart")
            Me.columnpause_repas = MyBase.Columns("pause_repas")
            Me.columnpause_fin_quart = MyBase.Columns("pause_fin_quart")
        End Sub
        
        Private Sub InitClass()
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnpause_debut_quart = New Global.System.Data.DataColumn("pause_debut_quart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpause_debut_quart)
            Me.columnpause_repas = New Global.System.Data.DataColumn("pause_repas", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpause_repas)
            Me.columnpause_fin_quart = New Global.System.Data.DataColumn("pause_fin_quart", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpause_fin_quart)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnGroupe_avantage_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnGroupe_avantage_id.Unique = true
            Me.columnpause_debut_quart.AllowDBNull = false
            Me.columnpause_repas.AllowDBNull = false
            Me.columnpause_fin_quart.AllowDBNull = false
        End Sub
        
        Public Function NewPauseRow() As PauseRow
            Return CType(Me.NewRow,PauseRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PauseRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PauseRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class PauseRow
        Inherits Global.System.Data.DataRow
        
        Private tablePause As PauseDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePause = CType(Me.Table,PauseDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tablePause.Groupe_avantage_idColumn),Integer)
            End Get
            Set
                Me(Me.tablePause.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property pause_debut_quart() As Integer
            Get
                Return CType(Me(Me.tablePause.pause_debut_quartColumn),Integer)
            End Get
            Set
                Me(Me.tablePause.pause_debut_quartColumn) = value
            End Set
        End Property
        
        Public Property pause_repas() As Integer
            Get
                Return CType(Me(Me.tablePause.pause_repasColumn),Integer)
            End Get
            Set
                Me(Me.tablePause.pause_repasColumn) = value
            End Set
        End Property
        
        Public Property pause_fin_quart() As Integer
            Get
                Return CType(Me(Me.tablePause.pause_fin_quartColumn),Integer)
            End Get
            Set
                Me(Me.tablePause.pause_fin_quartColumn) = value
            End Set
        End Property
    End Class
End Class
