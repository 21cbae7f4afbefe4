Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Categorie_Emploi_AvantageDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCategorie_Emploi_Avantage As Categorie_Emploi_AvantageDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Categorie_Emploi_Avantage() As Categorie_Emploi_AvantageDataTable
        Get
            Return Me.tableCategorie_Emploi_Avantage
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Categorie_Emploi_AvantageDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Categorie_Emploi_AvantageDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableCategorie_Emploi_Avantage = New Categorie_Emploi_AvantageDataTable
        MyBase.Tables.Add(Me.tableCategorie_Emploi_Avantage)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Categorie_Emploi_AvantageDataTable
        Inherits Global.System.Data.TypedTableBase(Of Categorie_Emploi_AvantageRow)
        
        Private columncateg_empl_ID As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columnCategorie_Emploi_AvantageTypeDonnee As Global.System.Data.DataColumn
        
        Private columnCategorie_Emploi_AvantageValeur As Global.System.Data.DataColumn
        
        Private columnCategorie_Emploi_avantageDesc As Global.System.Data.DataColumn
        
        Private columnCategorie_Emploi_AvantageJustification As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Categorie_Emploi_Avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property categ_empl_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_empl_ID
            End Get
        End Property
        
        Public ReadOnly Property Sous_type_avntg_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_id
            End Get
        End Property
        
        Public ReadOnly Property Categorie_Emploi_AvantageTypeDonneeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategorie_Emploi_AvantageTypeDonnee
            End Get
        End Property
        
        Public ReadOnly Property Categorie_Emploi_AvantageValeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategorie_Emploi_AvantageValeur
            End Get
        End Property
        
        Public ReadOnly Property Categorie_Emploi_avantageDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategorie_Emploi_avantageDesc
            End Get
        End Property
        
        Public ReadOnly Property Categorie_Emploi_AvantageJustificationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategorie_Emploi_AvantageJustification
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Categorie_Emploi_AvantageDataTable = CType(MyBase.Clone,Categorie_Emploi_AvantageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Categorie_Emploi_AvantageDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnCategorie_Emploi_AvantageTypeDonnee = MyBase.Columns("Categorie_Emploi_AvantageTypeDonnee")
            Me.columnCategorie_Emploi_AvantageValeur = MyBase.Columns("Categorie_Emploi_AvantageValeur")
            Me.columnCategorie_Emploi_avantageDesc = MyBase.Columns("Categorie_Emploi_avantageDesc")
            Me.columnCategorie_Emploi_AvantageJustification = MyBase.Columns("Categorie_Emploi_AvantageJustification")
        End Sub
        
        Private Sub InitClass()
            Me.columncateg_empl_ID = New Global.System.Data.DataColumn("categ_empl_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_empl_ID)
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columnCategorie_Emploi_AvantageTypeDonnee = New Global.System.Data.DataColumn("Categorie_Emploi_AvantageTypeDonnee", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategorie_Emploi_AvantageTypeDonnee)
            Me.columnCategorie_Emploi_AvantageValeur = New Global.System.Data.DataColumn("Categorie_Emploi_AvantageValeur", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategorie_Emploi_AvantageValeur)
            Me.columnCategorie_Emploi_avantageDesc = New Global.System.Data.DataColumn("Categorie_Emploi_avantageDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategorie_Emploi_avantageDesc)
            Me.columnCategorie_Emploi_AvantageJustification = New Global.System.Data.DataColumn("Categorie_Emploi_AvantageJustification", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategorie_Emploi_AvantageJustification)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSous_type_avntg_id, Me.columncateg_empl_ID}, true))
            Me.columncateg_empl_ID.AllowDBNull = false
            Me.columnSous_type_avntg_id.AllowDBNull = false
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Categorie_Emploi_AvantageRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Categorie_Emploi_AvantageRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Categorie_Emploi_AvantageRow
        Inherits Global.System.Data.DataRow
        
        Private tableCategorie_Emploi_Avantage As Categorie_Emploi_AvantageDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCategorie_Emploi_Avantage = CType(Me.Table,Categorie_Emploi_AvantageDataTable)
        End Sub
        
        Public Property categ_empl_ID() As Integer
            Get
                Return CType(Me(Me.tableCategorie_Emploi_Avantage.categ_empl_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.categ_empl_IDColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tableCategorie_Emploi_Avantage.Sous_type_avntg_idColumn),Integer)
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property Categorie_Emploi_AvantageTypeDonnee() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageTypeDonneeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Categorie_Emploi_AvantageTypeDonnee' dans la table 'Categorie_Emploi_Avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageTypeDonneeColumn) = value
            End Set
        End Property
        
        Public Property Categorie_Emploi_AvantageValeur() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageValeurColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Categorie_Emploi_AvantageValeur' dans la table 'Categorie_Emploi_Avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageValeurColumn) = value
            End Set
        End Property
        
        Public Property Categorie_Emploi_avantageDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_avantageDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Categorie_Emploi_avantageDesc' dans la table 'Categorie_Emploi_Avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_avantageDescColumn) = value
            End Set
        End Property
        
        Public Property Categorie_Emploi_AvantageJustification() As String
            Get
                Try 
                    Return CType(Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageJustificationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Categorie_Emploi_AvantageJustification' dans la table 'Categorie_Emploi_Avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageJustificationColumn) = value
            End Set
        End Property
        
        Public Function IsCategorie_Emploi_AvantageTypeDonneeNull() As Boolean
            Return Me.IsNull(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageTypeDonneeColumn)
        End Function
        
        Public Sub SetCategorie_Emploi_AvantageTypeDonneeNull()
            Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageTypeDonneeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCategorie_Emploi_AvantageValeurNull() As Boolean
            Return Me.IsNull(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageValeurColumn)
        End Function
        
        Public Sub SetCategorie_Emploi_AvantageValeurNull()
            Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageValeurColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCategorie_Emploi_avantageDescNull() As Boolean
            Return Me.IsNull(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_avantageDescColumn)
        End Function
        
        Public Sub SetCategorie_Emploi_avantageDescNull()
            Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_avantageDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsCategorie_Emploi_AvantageJustificationNull() As Boolean
            Return Me.IsNull(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageJustificationColumn)
        End Function
        
        Public Sub SetCategorie_Emploi_AvantageJustificationNull()
            Me(Me.tableCategorie_Emploi_Avantage.Categorie_Emploi_AvantageJustificationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
