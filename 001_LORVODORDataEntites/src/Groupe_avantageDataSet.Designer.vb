Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Groupe_avantageDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableGroupe_avantage As Groupe_avantageDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Groupe_avantage() As Groupe_avantageDataTable
        Get
            Return Me.tableGroupe_avantage
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Groupe_avantageDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Groupe_avantageDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableGroupe_avantage = New Groupe_avantageDataTable
        MyBase.Tables.Add(Me.tableGroupe_avantage)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Groupe_avantageDataTable
        Inherits Global.System.Data.TypedTableBase(Of Groupe_avantageRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnnum_group_avantage As Global.System.Data.DataColumn
        
        Private columnnom_group_avantage As Global.System.Data.DataColumn
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Groupe_avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property num_group_avantageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnum_group_avantage
            End Get
        End Property
        
        Public ReadOnly Property nom_group_avantageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnom_group_avantage
            End Get
        End Property
        
        Public ReadOnly Property Sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_dossierID
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Groupe_avantageDataTable = CType(MyBase.Clone,Groupe_avantageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Groupe_avantageDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnnum_group_avantage = MyBase.Columns("num_group_avantage")
            Me.columnnom_group_avantage = MyBase.Columns("nom_group_avantage")
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
        End Sub
        
        Private Sub InitClass()
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnnum_group_avantage = New Global.System.Data.DataColumn("num_group_avantage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnum_group_avantage)
            Me.columnnom_group_avantage = New Global.System.Data.DataColumn("nom_group_avantage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnom_group_avantage)
            Me.columnSous_dossierID = New Global.System.Data.DataColumn("Sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossierID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnGroupe_avantage_id}, true))
            Me.columnGroupe_avantage_id.AutoIncrement = true
            Me.columnGroupe_avantage_id.AutoIncrementSeed = -1
            Me.columnGroupe_avantage_id.AutoIncrementStep = -1
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnGroupe_avantage_id.Unique = true
            Me.columnnom_group_avantage.AllowDBNull = false
        End Sub
        
        Public Function NewGroupe_avantageRow() As Groupe_avantageRow
            Return CType(Me.NewRow,Groupe_avantageRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Groupe_avantageRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Groupe_avantageRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Groupe_avantageRow
        Inherits Global.System.Data.DataRow
        
        Private tableGroupe_avantage As Groupe_avantageDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableGroupe_avantage = CType(Me.Table,Groupe_avantageDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableGroupe_avantage.Groupe_avantage_idColumn),Integer)
            End Get
            Set
                Me(Me.tableGroupe_avantage.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property num_group_avantage() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupe_avantage.num_group_avantageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'num_group_avantage' dans la table 'Groupe_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupe_avantage.num_group_avantageColumn) = value
            End Set
        End Property
        
        Public Property nom_group_avantage() As String
            Get
                Return CType(Me(Me.tableGroupe_avantage.nom_group_avantageColumn),String)
            End Get
            Set
                Me(Me.tableGroupe_avantage.nom_group_avantageColumn) = value
            End Set
        End Property
        
        Public Property Sous_dossierID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableGroupe_avantage.Sous_dossierIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_dossierID' dans la table 'Groupe_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupe_avantage.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        Public Function Isnum_group_avantageNull() As Boolean
            Return Me.IsNull(Me.tableGroupe_avantage.num_group_avantageColumn)
        End Function
        
        Public Sub Setnum_group_avantageNull()
            Me(Me.tableGroupe_avantage.num_group_avantageColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
