Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Autre_congeDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableAutre_conge As Autre_congeDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Autre_conge() As Autre_congeDataTable
        Get
            Return Me.tableAutre_conge
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Autre_congeDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Autre_congeDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableAutre_conge = New Autre_congeDataTable
        MyBase.Tables.Add(Me.tableAutre_conge)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Autre_congeDataTable
        Inherits Global.System.Data.TypedTableBase(Of Autre_congeRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columnAutre_conge_id As Global.System.Data.DataColumn
        
        Private columnAutre_conge_desc As Global.System.Data.DataColumn
        
        Private columnAutre_conge_nbr_jrs As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Autre_conge"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property Sous_type_avntg_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_id
            End Get
        End Property
        
        Public ReadOnly Property Autre_conge_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutre_conge_id
            End Get
        End Property
        
        Public ReadOnly Property Autre_conge_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutre_conge_desc
            End Get
        End Property
        
        Public ReadOnly Property Autre_conge_nbr_jrsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutre_conge_nbr_jrs
            End Get
        End Property
        
        Public Overloads Sub AddAutre_congeRow(ByVal row As Autre_congeRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Autre_congeDataTable = CType(MyBase.Clone,Autre_congeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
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
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columnAutre_conge_id = New Global.System.Data.DataColumn("Autre_conge_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutre_conge_id)
            Me.columnAutre_conge_desc = New Global.System.Data.DataColumn("Autre_conge_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutre_conge_desc)
            Me.columnAutre_conge_nbr_jrs = New Global.System.Data.DataColumn("Autre_conge_nbr_jrs", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutre_conge_nbr_jrs)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnAutre_conge_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_id.AllowDBNull = false
            Me.columnAutre_conge_id.AutoIncrement = true
            Me.columnAutre_conge_id.AutoIncrementSeed = -1
            Me.columnAutre_conge_id.AutoIncrementStep = -1
            Me.columnAutre_conge_id.AllowDBNull = false
            Me.columnAutre_conge_id.Unique = true
            Me.columnAutre_conge_desc.AllowDBNull = false
            Me.columnAutre_conge_nbr_jrs.AllowDBNull = false
        End Sub
        
        Public Function NewAutre_congeRow() As Autre_congeRow
            Return CType(Me.NewRow,Autre_congeRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Autre_congeRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Autre_congeRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Autre_congeRow
        Inherits Global.System.Data.DataRow
        
        Private tableAutre_conge As Autre_congeDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAutre_conge = CType(Me.Table,Autre_congeDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableAutre_conge.Groupe_avantage_idColumn),Integer)
            End Get
            Set
                Me(Me.tableAutre_conge.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tableAutre_conge.Sous_type_avntg_idColumn),Integer)
            End Get
            Set
                Me(Me.tableAutre_conge.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property Autre_conge_id() As Integer
            Get
                Return CType(Me(Me.tableAutre_conge.Autre_conge_idColumn),Integer)
            End Get
            Set
                Me(Me.tableAutre_conge.Autre_conge_idColumn) = value
            End Set
        End Property
        
        Public Property Autre_conge_desc() As String
            Get
                Return CType(Me(Me.tableAutre_conge.Autre_conge_descColumn),String)
            End Get
            Set
                Me(Me.tableAutre_conge.Autre_conge_descColumn) = value
            End Set
        End Property
        
        Public Property Autre_conge_nbr_jrs() As Decimal
            Get
                Return CType(Me(Me.tableAutre_conge.Autre_conge_nbr_jrsColumn),Decimal)
            End Get
            Set
                Me(Me.tableAutre_conge.Autre_conge_nbr_jrsColumn) = value
            End Set
        End Property
    End Class
End Class
