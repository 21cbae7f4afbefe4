Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Vacances_annuellesDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablevacances_annuelles As vacances_annuellesDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property vacances_annuelles() As vacances_annuellesDataTable
        Get
            Return Me.tablevacances_annuelles
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Vacances_annuellesDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Vacances_annuellesDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tablevacances_annuelles = New vacances_annuellesDataTable
        MyBase.Tables.Add(Me.tablevacances_annuelles)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class vacances_annuellesDataTable
        Inherits Global.System.Data.TypedTableBase(Of vacances_annuellesRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_idsous As Global.System.Data.DataColumn
        
        Private columnvac_an_id As Global.System.Data.DataColumn
        
        Private columnvac_nbr_an_representatif As Global.System.Data.DataColumn
        
        Private columnvac_an_num As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "vacances_annuelles"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property Sous_type_avntg_idsousColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_idsous
            End Get
        End Property
        
        Public ReadOnly Property vac_an_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvac_an_id
            End Get
        End Property
        
        Public ReadOnly Property vac_nbr_an_representatifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvac_nbr_an_representatif
            End Get
        End Property
        
        Public ReadOnly Property vac_an_numColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnvac_an_num
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As vacances_annuellesDataTable = CType(MyBase.Clone,vacances_annuellesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New vacances_annuellesDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnSous_type_avntg_idsous = MyBase.Columns("Sous_type_avntg_idsous")
            Me.columnvac_an_id = MyBase.Columns("vac_an_id")
            Me.columnvac_nbr_an_representatif = MyBase.Columns("vac_nbr_an_representatif")
            Me.columnvac_an_num = MyBase.Columns("vac_an_num")
        End Sub
        
        Private Sub InitClass()
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnSous_type_avntg_idsous = New Global.System.Data.DataColumn("Sous_type_avntg_idsous", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_idsous)
            Me.columnvac_an_id = New Global.System.Data.DataColumn("vac_an_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvac_an_id)
            Me.columnvac_nbr_an_representatif = New Global.System.Data.DataColumn("vac_nbr_an_representatif", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvac_nbr_an_representatif)
            Me.columnvac_an_num = New Global.System.Data.DataColumn("vac_an_num", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnvac_an_num)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnvac_an_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_idsous.AllowDBNull = false
            Me.columnvac_an_id.AutoIncrement = true
            Me.columnvac_an_id.AutoIncrementSeed = -1
            Me.columnvac_an_id.AutoIncrementStep = -1
            Me.columnvac_an_id.AllowDBNull = false
            Me.columnvac_an_id.Unique = true
            Me.columnvac_nbr_an_representatif.AllowDBNull = false
        End Sub
        
        Public Function Newvacances_annuellesRow() As vacances_annuellesRow
            Return CType(Me.NewRow,vacances_annuellesRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New vacances_annuellesRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(vacances_annuellesRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class vacances_annuellesRow
        Inherits Global.System.Data.DataRow
        
        Private tablevacances_annuelles As vacances_annuellesDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablevacances_annuelles = CType(Me.Table,vacances_annuellesDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tablevacances_annuelles.Groupe_avantage_idColumn),Integer)
            End Get
            Set
                Me(Me.tablevacances_annuelles.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_idsous() As Integer
            Get
                Return CType(Me(Me.tablevacances_annuelles.Sous_type_avntg_idsousColumn),Integer)
            End Get
            Set
                Me(Me.tablevacances_annuelles.Sous_type_avntg_idsousColumn) = value
            End Set
        End Property
        
        Public Property vac_an_id() As Integer
            Get
                Return CType(Me(Me.tablevacances_annuelles.vac_an_idColumn),Integer)
            End Get
            Set
                Me(Me.tablevacances_annuelles.vac_an_idColumn) = value
            End Set
        End Property
        
        Public Property vac_nbr_an_representatif() As Integer
            Get
                Return CType(Me(Me.tablevacances_annuelles.vac_nbr_an_representatifColumn),Integer)
            End Get
            Set
                Me(Me.tablevacances_annuelles.vac_nbr_an_representatifColumn) = value
            End Set
        End Property
        
        Public Property vac_an_num() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevacances_annuelles.vac_an_numColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'vac_an_num' dans la table 'vacances_annuelles' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevacances_annuelles.vac_an_numColumn) = value
            End Set
        End Property
    End Class
End Class
