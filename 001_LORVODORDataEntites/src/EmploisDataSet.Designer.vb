Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class EmploisDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableEmplois As EmploisDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Emplois() As EmploisDataTable
        Get
            Return Me.tableEmplois
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "EmploisDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/EmploisDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableEmplois = New EmploisDataTable
        MyBase.Tables.Add(Me.tableEmplois)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class EmploisDataTable
        Inherits Global.System.Data.TypedTableBase(Of EmploisRow)
        
        Private columnempl_id As Global.System.Data.DataColumn
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
        Private columncateg_empl_ID As Global.System.Data.DataColumn
        
        Private columnempl_titre As Global.System.Data.DataColumn
        
        Private columnempl_titulaire As Global.System.Data.DataColumn
        
        Private columnempl_sexe As Global.System.Data.DataColumn
        
        Private columnempl_taux_horaire As Global.System.Data.DataColumn
        
        Private columnempl_justification As Global.System.Data.DataColumn
        
        Private columnempl_Num As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Emplois"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property empl_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnempl_id
            End Get
        End Property
        
        Public ReadOnly Property Sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_dossierID
            End Get
        End Property
        
        Public ReadOnly Property categ_empl_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_empl_ID
            End Get
        End Property
        
        Public ReadOnly Property empl_titreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnempl_titre
            End Get
        End Property
        
        Public ReadOnly Property empl_titulaireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnempl_titulaire
            End Get
        End Property
        
        Public ReadOnly Property empl_sexeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnempl_sexe
            End Get
        End Property
        
        Public ReadOnly Property empl_taux_horaireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnempl_taux_horaire
            End Get
        End Property
        
        Public ReadOnly Property empl_justificationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnempl_justification
            End Get
        End Property
        
        Public ReadOnly Property empl_NumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnempl_Num
            End Get
        End Property
        
        Public Overloads Sub AddEmploisRow(ByVal row As EmploisRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As EmploisDataTable = CType(MyBase.Clone,EmploisDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New EmploisDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnempl_id = MyBase.Columns("empl_id")
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columnempl_titre = MyBase.Columns("empl_titre")
            Me.columnempl_titulaire = MyBase.Columns("empl_titulaire")
            Me.columnempl_sexe = MyBase.Columns("empl_sexe")
            Me.columnempl_taux_horaire = MyBase.Columns("empl_taux_horaire")
            Me.columnempl_justification = MyBase.Columns("empl_justification")
            Me.columnempl_Num = MyBase.Columns("empl_Num")
        End Sub
        
        Private Sub InitClass()
            Me.columnempl_id = New Global.System.Data.DataColumn("empl_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnempl_id)
            Me.columnSous_dossierID = New Global.System.Data.DataColumn("Sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossierID)
            Me.columncateg_empl_ID = New Global.System.Data.DataColumn("categ_empl_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_empl_ID)
            Me.columnempl_titre = New Global.System.Data.DataColumn("empl_titre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnempl_titre)
            Me.columnempl_titulaire = New Global.System.Data.DataColumn("empl_titulaire", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnempl_titulaire)
            Me.columnempl_sexe = New Global.System.Data.DataColumn("empl_sexe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnempl_sexe)
            Me.columnempl_taux_horaire = New Global.System.Data.DataColumn("empl_taux_horaire", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnempl_taux_horaire)
            Me.columnempl_justification = New Global.System.Data.DataColumn("empl_justification", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnempl_justification)
            Me.columnempl_Num = New Global.System.Data.DataColumn("empl_Num", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnempl_Num)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnempl_id}, true))
            Me.columnempl_id.AutoIncrement = true
            Me.columnempl_id.AutoIncrementSeed = -1
            Me.columnempl_id.AutoIncrementStep = -1
            Me.columnempl_id.AllowDBNull = false
            Me.columnempl_id.Unique = true
            Me.columnSous_dossierID.AllowDBNull = false
            Me.columnempl_titre.AllowDBNull = false
            Me.columnempl_sexe.AllowDBNull = false
            Me.columnempl_taux_horaire.AllowDBNull = false
        End Sub
        
        Public Function NewEmploisRow() As EmploisRow
            Return CType(Me.NewRow,EmploisRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New EmploisRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(EmploisRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class EmploisRow
        Inherits Global.System.Data.DataRow
        
        Private tableEmplois As EmploisDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEmplois = CType(Me.Table,EmploisDataTable)
        End Sub
        
        Public Property empl_id() As Integer
            Get
                Return CType(Me(Me.tableEmplois.empl_idColumn),Integer)
            End Get
            Set
                Me(Me.tableEmplois.empl_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableEmplois.Sous_dossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tableEmplois.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        Public Property categ_empl_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEmplois.categ_empl_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_empl_ID' dans la table 'Emplois' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmplois.categ_empl_IDColumn) = value
            End Set
        End Property
        
        Public Property empl_titre() As String
            Get
                Return CType(Me(Me.tableEmplois.empl_titreColumn),String)
            End Get
            Set
                Me(Me.tableEmplois.empl_titreColumn) = value
            End Set
        End Property
        
        Public Property empl_titulaire() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmplois.empl_titulaireColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'empl_titulaire' dans la table 'Emplois' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmplois.empl_titulaireColumn) = value
            End Set
        End Property
        
        Public Property empl_sexe() As String
            Get
                Return CType(Me(Me.tableEmplois.empl_sexeColumn),String)
            End Get
            Set
                Me(Me.tableEmplois.empl_sexeColumn) = value
            End Set
        End Property
        
        Public Property empl_taux_horaire() As Decimal
            Get
                Return CType(Me(Me.tableEmplois.empl_taux_horaireColumn),Decimal)
            End Get
            Set
                Me(Me.tableEmplois.empl_taux_horaireColumn) = value
            End Set
        End Property
        
        Public Property empl_justification() As String
            Get
                Try 
                    Return CType(Me(Me.tableEmplois.empl_justificationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'empl_justification' dans la table 'Emplois' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmplois.empl_justificationColumn) = value
            End Set
        End Property
        
        Public Property empl_Num() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEmplois.empl_NumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'empl_Num' dans la table 'Emplois' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmplois.empl_NumColumn) = value
            End Set
        End Property
        
        Public Function Iscateg_empl_IDNull() As Boolean
            Return Me.IsNull(Me.tableEmplois.categ_empl_IDColumn)
        End Function
        
        Public Sub Setcateg_empl_IDNull()
            Me(Me.tableEmplois.categ_empl_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isempl_titulaireNull() As Boolean
            Return Me.IsNull(Me.tableEmplois.empl_titulaireColumn)
        End Function
        
        Public Sub Setempl_titulaireNull()
            Me(Me.tableEmplois.empl_titulaireColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isempl_justificationNull() As Boolean
            Return Me.IsNull(Me.tableEmplois.empl_justificationColumn)
        End Function
        
        Public Sub Setempl_justificationNull()
            Me(Me.tableEmplois.empl_justificationColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isempl_NumNull() As Boolean
            Return Me.IsNull(Me.tableEmplois.empl_NumColumn)
        End Function
        
        Public Sub Setempl_NumNull()
            Me(Me.tableEmplois.empl_NumColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
