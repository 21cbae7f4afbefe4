Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class JournalisationDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableJournalisation As JournalisationDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Journalisation() As JournalisationDataTable
        Get
            Return Me.tableJournalisation
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "JournalisationDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/JournalisationDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableJournalisation = New JournalisationDataTable
        MyBase.Tables.Add(Me.tableJournalisation)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class JournalisationDataTable
        Inherits Global.System.Data.TypedTableBase(Of JournalisationRow)
        
        Private columnjourn_ID As Global.System.Data.DataColumn
        
        Private columnSous_dossier_ID As Global.System.Data.DataColumn
        
        Private columnjourn_date_evenement As Global.System.Data.DataColumn
        
        Private columnjourn_descrip_evenement As Global.System.Data.DataColumn
        
        Private columnjourn_anc_valeur As Global.System.Data.DataColumn
        
        Private columnjourn_nouv_valeur As Global.System.Data.DataColumn
        
        Private columnjourn_commentaire As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Journalisation"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property journ_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjourn_ID
            End Get
        End Property
        
        Public ReadOnly Property Sous_dossier_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_dossier_ID
            End Get
        End Property
        
        Public ReadOnly Property journ_date_evenementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjourn_date_evenement
            End Get
        End Property
        
        Public ReadOnly Property journ_descrip_evenementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjourn_descrip_evenement
            End Get
        End Property
        
        Public ReadOnly Property journ_anc_valeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjourn_anc_valeur
            End Get
        End Property
        
        Public ReadOnly Property journ_nouv_valeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjourn_nouv_valeur
            End Get
        End Property
        
        Public ReadOnly Property journ_commentaireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnjourn_commentaire
            End Get
        End Property
        
        Public Overloads Sub AddJournalisationRow(ByVal row As JournalisationRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As JournalisationDataTable = CType(MyBase.Clone,JournalisationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New JournalisationDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnjourn_ID = MyBase.Columns("journ_ID")
            Me.columnSous_dossier_ID = MyBase.Columns("Sous_dossier_ID")
            Me.columnjourn_date_evenement = MyBase.Columns("journ_date_evenement")
            Me.columnjourn_descrip_evenement = MyBase.Columns("journ_descrip_evenement")
            Me.columnjourn_anc_valeur = MyBase.Columns("journ_anc_valeur")
            Me.columnjourn_nouv_valeur = MyBase.Columns("journ_nouv_valeur")
            Me.columnjourn_commentaire = MyBase.Columns("journ_commentaire")
        End Sub
        
        Private Sub InitClass()
            Me.columnjourn_ID = New Global.System.Data.DataColumn("journ_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjourn_ID)
            Me.columnSous_dossier_ID = New Global.System.Data.DataColumn("Sous_dossier_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossier_ID)
            Me.columnjourn_date_evenement = New Global.System.Data.DataColumn("journ_date_evenement", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjourn_date_evenement)
            Me.columnjourn_descrip_evenement = New Global.System.Data.DataColumn("journ_descrip_evenement", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjourn_descrip_evenement)
            Me.columnjourn_anc_valeur = New Global.System.Data.DataColumn("journ_anc_valeur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjourn_anc_valeur)
            Me.columnjourn_nouv_valeur = New Global.System.Data.DataColumn("journ_nouv_valeur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjourn_nouv_valeur)
            Me.columnjourn_commentaire = New Global.System.Data.DataColumn("journ_commentaire", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnjourn_commentaire)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnjourn_ID}, true))
            Me.columnjourn_ID.AutoIncrement = true
            Me.columnjourn_ID.AutoIncrementSeed = -1
            Me.columnjourn_ID.AutoIncrementStep = -1
            Me.columnjourn_ID.AllowDBNull = false
            Me.columnjourn_ID.Unique = true
            Me.columnSous_dossier_ID.AllowDBNull = false
            Me.columnjourn_descrip_evenement.AllowDBNull = false
        End Sub
        
        Public Function NewJournalisationRow() As JournalisationRow
            Return CType(Me.NewRow,JournalisationRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New JournalisationRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(JournalisationRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class JournalisationRow
        Inherits Global.System.Data.DataRow
        
        Private tableJournalisation As JournalisationDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableJournalisation = CType(Me.Table,JournalisationDataTable)
        End Sub
        
        Public Property journ_ID() As Integer
            Get
                Return CType(Me(Me.tableJournalisation.journ_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableJournalisation.journ_IDColumn) = value
            End Set
        End Property
        
        Public Property Sous_dossier_ID() As Integer
            Get
                Return CType(Me(Me.tableJournalisation.Sous_dossier_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableJournalisation.Sous_dossier_IDColumn) = value
            End Set
        End Property
        
        Public Property journ_date_evenement() As Date
            Get
                Try 
                    Return CType(Me(Me.tableJournalisation.journ_date_evenementColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'journ_date_evenement' dans la table 'Journalisation' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalisation.journ_date_evenementColumn) = value
            End Set
        End Property
        
        Public Property journ_descrip_evenement() As String
            Get
                Return CType(Me(Me.tableJournalisation.journ_descrip_evenementColumn),String)
            End Get
            Set
                Me(Me.tableJournalisation.journ_descrip_evenementColumn) = value
            End Set
        End Property
        
        Public Property journ_anc_valeur() As String
            Get
                Try 
                    Return CType(Me(Me.tableJournalisation.journ_anc_valeurColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'journ_anc_valeur' dans la table 'Journalisation' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalisation.journ_anc_valeurColumn) = value
            End Set
        End Property
        
        Public Property journ_nouv_valeur() As String
            Get
                Try 
                    Return CType(Me(Me.tableJournalisation.journ_nouv_valeurColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'journ_nouv_valeur' dans la table 'Journalisation' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalisation.journ_nouv_valeurColumn) = value
            End Set
        End Property
        
        Public Property journ_commentaire() As String
            Get
                Try 
                    Return CType(Me(Me.tableJournalisation.journ_commentaireColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'journ_commentaire' dans la table 'Journalisation' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalisation.journ_commentaireColumn) = value
            End Set
        End Property
        
        Public Function Isjourn_date_evenementNull() As Boolean
            Return Me.IsNull(Me.tableJournalisation.journ_date_evenementColumn)
        End Function
        
        Public Sub Setjourn_date_evenementNull()
            Me(Me.tableJournalisation.journ_date_evenementColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isjourn_anc_valeurNull() As Boolean
            Return Me.IsNull(Me.tableJournalisation.journ_anc_valeurColumn)
        End Function
        
        Public Sub Setjourn_anc_valeurNull()
            Me(Me.tableJournalisation.journ_anc_valeurColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isjourn_nouv_valeurNull() As Boolean
            Return Me.IsNull(Me.tableJournalisation.journ_nouv_valeurColumn)
        End Function
        
        Public Sub Setjourn_nouv_valeurNull()
            Me(Me.tableJournalisation.journ_nouv_valeurColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isjourn_commentaireNull() As Boolean
            Return Me.IsNull(Me.tableJournalisation.journ_commentaireColumn)
        End Function
        
        Public Sub Setjourn_commentaireNull()
            Me(Me.tableJournalisation.journ_commentaireColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
