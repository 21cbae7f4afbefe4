Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Avantage_val_pecuniaireDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableAvantage_val_pecuniaire As Avantage_val_pecuniaireDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Avantage_val_pecuniaire() As Avantage_val_pecuniaireDataTable
        Get
            Return Me.tableAvantage_val_pecuniaire
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Avantage_val_pecuniaireDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Avantage_val_pecuniaireDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableAvantage_val_pecuniaire = New Avantage_val_pecuniaireDataTable
        MyBase.Tables.Add(Me.tableAvantage_val_pecuniaire)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Avantage_val_pecuniaireDataTable
        Inherits Global.System.Data.TypedTableBase(Of Avantage_val_pecuniaireRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columnavp_id As Global.System.Data.DataColumn
        
        Private columnAvp_desc As Global.System.Data.DataColumn
        
        Private columnavp_typeDonnees As Global.System.Data.DataColumn
        
        Private columnavp_valeur As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Avantage_val_pecuniaire"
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
        
        Public ReadOnly Property avp_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavp_id
            End Get
        End Property
        
        Public ReadOnly Property Avp_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvp_desc
            End Get
        End Property
        
        Public ReadOnly Property avp_typeDonneesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavp_typeDonnees
            End Get
        End Property
        
        Public ReadOnly Property avp_valeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavp_valeur
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Avantage_val_pecuniaireDataTable = CType(MyBase.Clone,Avantage_val_pecuniaireDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Avantage_val_pecuniaireDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnavp_id = MyBase.Columns("avp_id")
            Me.columnAvp_desc = MyBase.Columns("Avp_desc")
            Me.columnavp_typeDonnees = MyBase.Columns("avp_typeDonnees")
            Me.columnavp_valeur = MyBase.Columns("avp_valeur")
        End Sub
        
        Private Sub InitClass()
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columnavp_id = New Global.System.Data.DataColumn("avp_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavp_id)
            Me.columnAvp_desc = New Global.System.Data.DataColumn("Avp_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvp_desc)
            Me.columnavp_typeDonnees = New Global.System.Data.DataColumn("avp_typeDonnees", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavp_typeDonnees)
            Me.columnavp_valeur = New Global.System.Data.DataColumn("avp_valeur", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavp_valeur)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnavp_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_id.AllowDBNull = false
            Me.columnavp_id.AutoIncrement = true
            Me.columnavp_id.AutoIncrementSeed = -1
            Me.columnavp_id.AutoIncrementStep = -1
            Me.columnavp_id.AllowDBNull = false
            Me.columnavp_id.Unique = true
            Me.columnavp_valeur.AllowDBNull = false
        End Sub
        
        Public Function NewAvantage_val_pecuniaireRow() As Avantage_val_pecuniaireRow
            Return CType(Me.NewRow,Avantage_val_pecuniaireRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Avantage_val_pecuniaireRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Avantage_val_pecuniaireRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Avantage_val_pecuniaireRow
        Inherits Global.System.Data.DataRow
        
        Private tableAvantage_val_pecuniaire As Avantage_val_pecuniaireDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableAvantage_val_pecuniaire = CType(Me.Table,Avantage_val_pecuniaireDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableAvantage_val_pecuniaire.Groupe_avantage_idColumn),Integer)
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tableAvantage_val_pecuniaire.Sous_type_avntg_idColumn),Integer)
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property avp_id() As Integer
            Get
                Return CType(Me(Me.tableAvantage_val_pecuniaire.avp_idColumn),Integer)
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.avp_idColumn) = value
            End Set
        End Property
        
        Public Property Avp_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableAvantage_val_pecuniaire.Avp_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Avp_desc' dans la table 'Avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.Avp_descColumn) = value
            End Set
        End Property
        
        Public Property avp_typeDonnees() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableAvantage_val_pecuniaire.avp_typeDonneesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'avp_typeDonnees' dans la table 'Avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.avp_typeDonneesColumn) = value
            End Set
        End Property
        
        Public Property avp_valeur() As Decimal
            Get
                Return CType(Me(Me.tableAvantage_val_pecuniaire.avp_valeurColumn),Decimal)
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.avp_valeurColumn) = value
            End Set
        End Property
        
        Public Function IsAvp_descNull() As Boolean
            Return Me.IsNull(Me.tableAvantage_val_pecuniaire.Avp_descColumn)
        End Function
        
        Public Sub SetAvp_descNull()
            Me(Me.tableAvantage_val_pecuniaire.Avp_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isavp_typeDonneesNull() As Boolean
            Return Me.IsNull(Me.tableAvantage_val_pecuniaire.avp_typeDonneesColumn)
        End Function
        
        Public Sub Setavp_typeDonneesNull()
            Me(Me.tableAvantage_val_pecuniaire.avp_typeDonneesColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
