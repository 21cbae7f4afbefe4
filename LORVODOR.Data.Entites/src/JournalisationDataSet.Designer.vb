Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class JournalisationDataSet
    Inherits DataSet

    Private tableJournalisation As JournalisationDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "JournalisationDataSet"
        Me.Namespace = "http://tempuri.org/JournalisationDataSet.xsd"
        Me.tableJournalisation = New JournalisationDataTable
        MyBase.Tables.Add(Me.tableJournalisation)
    End Sub

    Public ReadOnly Property Journalisation() As JournalisationDataTable
        Get
            Return Me.tableJournalisation
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class JournalisationDataTable
        Inherits TypedTableBase(Of JournalisationRow)

        Friend columnjourn_ID, columnSous_dossier_ID, columnjourn_date_evenement, columnjourn_descrip_evenement, columnjourn_anc_valeur, columnjourn_nouv_valeur, columnjourn_commentaire As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Journalisation"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewJournalisationRow() As JournalisationRow
            Return CType(Me.NewRow,JournalisationRow)
        End Function

        Public Sub AddJournalisationRow(ByVal row As JournalisationRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As JournalisationDataTable = CType(MyBase.Clone,JournalisationDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnjourn_ID = MyBase.Columns.Add("journ_ID", GetType(Integer))
            Me.columnSous_dossier_ID = MyBase.Columns.Add("Sous_dossier_ID", GetType(Integer))
            Me.columnjourn_date_evenement = MyBase.Columns.Add("journ_date_evenement", GetType(Date))
            Me.columnjourn_descrip_evenement = MyBase.Columns.Add("journ_descrip_evenement", GetType(String))
            Me.columnjourn_anc_valeur = MyBase.Columns.Add("journ_anc_valeur", GetType(String))
            Me.columnjourn_nouv_valeur = MyBase.Columns.Add("journ_nouv_valeur", GetType(String))
            Me.columnjourn_commentaire = MyBase.Columns.Add("journ_commentaire", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnjourn_ID}, true))
            Me.columnjourn_ID.AutoIncrement = true
            Me.columnjourn_ID.AutoIncrementSeed = -1
            Me.columnjourn_ID.AutoIncrementStep = -1
            Me.columnjourn_ID.AllowDBNull = false
            Me.columnSous_dossier_ID.AllowDBNull = false
            Me.columnjourn_descrip_evenement.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New JournalisationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(JournalisationRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class JournalisationRow
        Inherits DataRow

        Private tableJournalisation As JournalisationDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableJournalisation = CType(Me.Table,JournalisationDataTable)
        End Sub

        Public Property journ_ID() As Integer
            Get
                Return CType(Me(Me.tableJournalisation.columnjourn_ID),Integer)
            End Get
            Set
                Me(Me.tableJournalisation.columnjourn_ID) = value
            End Set
        End Property

        Public Property Sous_dossier_ID() As Integer
            Get
                Return CType(Me(Me.tableJournalisation.columnSous_dossier_ID),Integer)
            End Get
            Set
                Me(Me.tableJournalisation.columnSous_dossier_ID) = value
            End Set
        End Property

        Public Property journ_date_evenement() As Date
            Get
                Try
                    Return CType(Me(Me.tableJournalisation.columnjourn_date_evenement),Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'journ_date_evenement' dans la table 'Journalisation' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalisation.columnjourn_date_evenement) = value
            End Set
        End Property

        Public Property journ_descrip_evenement() As String
            Get
                Return CType(Me(Me.tableJournalisation.columnjourn_descrip_evenement),String)
            End Get
            Set
                Me(Me.tableJournalisation.columnjourn_descrip_evenement) = value
            End Set
        End Property

        Public Property journ_anc_valeur() As String
            Get
                Try
                    Return CType(Me(Me.tableJournalisation.columnjourn_anc_valeur),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'journ_anc_valeur' dans la table 'Journalisation' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalisation.columnjourn_anc_valeur) = value
            End Set
        End Property

        Public Property journ_nouv_valeur() As String
            Get
                Try
                    Return CType(Me(Me.tableJournalisation.columnjourn_nouv_valeur),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'journ_nouv_valeur' dans la table 'Journalisation' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalisation.columnjourn_nouv_valeur) = value
            End Set
        End Property

        Public Property journ_commentaire() As String
            Get
                Try
                    Return CType(Me(Me.tableJournalisation.columnjourn_commentaire),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'journ_commentaire' dans la table 'Journalisation' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableJournalisation.columnjourn_commentaire) = value
            End Set
        End Property

        Public Function Isjourn_date_evenementNull() As Boolean
            Return Me.IsNull(Me.tableJournalisation.columnjourn_date_evenement)
        End Function

        Public Sub Setjourn_date_evenementNull()
            Me(Me.tableJournalisation.columnjourn_date_evenement) = Convert.DBNull
        End Sub

        Public Function Isjourn_anc_valeurNull() As Boolean
            Return Me.IsNull(Me.tableJournalisation.columnjourn_anc_valeur)
        End Function

        Public Sub Setjourn_anc_valeurNull()
            Me(Me.tableJournalisation.columnjourn_anc_valeur) = Convert.DBNull
        End Sub

        Public Function Isjourn_nouv_valeurNull() As Boolean
            Return Me.IsNull(Me.tableJournalisation.columnjourn_nouv_valeur)
        End Function

        Public Sub Setjourn_nouv_valeurNull()
            Me(Me.tableJournalisation.columnjourn_nouv_valeur) = Convert.DBNull
        End Sub

        Public Function Isjourn_commentaireNull() As Boolean
            Return Me.IsNull(Me.tableJournalisation.columnjourn_commentaire)
        End Function

        Public Sub Setjourn_commentaireNull()
            Me(Me.tableJournalisation.columnjourn_commentaire) = Convert.DBNull
        End Sub
    End Class
End Class
