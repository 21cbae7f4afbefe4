Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class PauseDataSet
    Inherits DataSet

    Private tablePause As PauseDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "PauseDataSet"
        Me.Namespace = "http://tempuri.org/PauseDataSet.xsd"
        Me.tablePause = New PauseDataTable
        MyBase.Tables.Add(Me.tablePause)
    End Sub

    Public ReadOnly Property Pause() As PauseDataTable
        Get
            Return Me.tablePause
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class PauseDataTable
        Inherits TypedTableBase(Of PauseRow)

        Friend columnGroupe_avantage_id, columnpause_debut_quart, columnpause_repas, columnpause_fin_quart As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Pause"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewPauseRow() As PauseRow
            Return CType(Me.NewRow,PauseRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As PauseDataTable = CType(MyBase.Clone,PauseDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PauseDataTable
        End Function

        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnpause_debut_quart = MyBase.Columns("pause_debut_quart")
            Me.columnpause_repas = MyBase.Columns("pause_repas")
            Me.columnpause_fin_quart = MyBase.Columns("pause_fin_quart")
        End Sub

        Private Sub InitClass()
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnpause_debut_quart = MyBase.Columns.Add("pause_debut_quart", GetType(Integer))
            Me.columnpause_repas = MyBase.Columns.Add("pause_repas", GetType(Integer))
            Me.columnpause_fin_quart = MyBase.Columns.Add("pause_fin_quart", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnGroupe_avantage_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnpause_debut_quart.AllowDBNull = false
            Me.columnpause_repas.AllowDBNull = false
            Me.columnpause_fin_quart.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PauseRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(PauseRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class PauseRow
        Inherits DataRow

        Private tablePause As PauseDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablePause = CType(Me.Table,PauseDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tablePause.columnGroupe_avantage_id),Integer)
            End Get
            Set
                Me(Me.tablePause.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property pause_debut_quart() As Integer
            Get
                Return CType(Me(Me.tablePause.columnpause_debut_quart),Integer)
            End Get
            Set
                Me(Me.tablePause.columnpause_debut_quart) = value
            End Set
        End Property

        Public Property pause_repas() As Integer
            Get
                Return CType(Me(Me.tablePause.columnpause_repas),Integer)
            End Get
            Set
                Me(Me.tablePause.columnpause_repas) = value
            End Set
        End Property

        Public Property pause_fin_quart() As Integer
            Get
                Return CType(Me(Me.tablePause.columnpause_fin_quart),Integer)
            End Get
            Set
                Me(Me.tablePause.columnpause_fin_quart) = value
            End Set
        End Property
    End Class
End Class
