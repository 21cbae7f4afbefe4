Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Avantage_val_pecuniaireDataSet
    Inherits DataSet

    Private tableAvantage_val_pecuniaire As Avantage_val_pecuniaireDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Avantage_val_pecuniaireDataSet"
        Me.Namespace = "http://tempuri.org/Avantage_val_pecuniaireDataSet.xsd"
        Me.tableAvantage_val_pecuniaire = New Avantage_val_pecuniaireDataTable
        MyBase.Tables.Add(Me.tableAvantage_val_pecuniaire)
    End Sub

    Public ReadOnly Property Avantage_val_pecuniaire() As Avantage_val_pecuniaireDataTable
        Get
            Return Me.tableAvantage_val_pecuniaire
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Avantage_val_pecuniaireDataTable
        Inherits TypedTableBase(Of Avantage_val_pecuniaireRow)

        Friend columnGroupe_avantage_id, columnSous_type_avntg_id, columnavp_id, columnAvp_desc, columnavp_typeDonnees, columnavp_valeur As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Avantage_val_pecuniaire"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewAvantage_val_pecuniaireRow() As Avantage_val_pecuniaireRow
            Return CType(Me.NewRow,Avantage_val_pecuniaireRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As Avantage_val_pecuniaireDataTable = CType(MyBase.Clone,Avantage_val_pecuniaireDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnavp_id = MyBase.Columns.Add("avp_id", GetType(Integer))
            Me.columnAvp_desc = MyBase.Columns.Add("Avp_desc", GetType(String))
            Me.columnavp_typeDonnees = MyBase.Columns.Add("avp_typeDonnees", GetType(Integer))
            Me.columnavp_valeur = MyBase.Columns.Add("avp_valeur", GetType(Decimal))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnavp_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_id.AllowDBNull = false
            Me.columnavp_id.AutoIncrement = true
            Me.columnavp_id.AutoIncrementSeed = -1
            Me.columnavp_id.AutoIncrementStep = -1
            Me.columnavp_id.AllowDBNull = false
            Me.columnavp_valeur.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Avantage_val_pecuniaireRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Avantage_val_pecuniaireRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Avantage_val_pecuniaireRow
        Inherits DataRow

        Private tableAvantage_val_pecuniaire As Avantage_val_pecuniaireDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableAvantage_val_pecuniaire = CType(Me.Table,Avantage_val_pecuniaireDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableAvantage_val_pecuniaire.columnGroupe_avantage_id),Integer)
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tableAvantage_val_pecuniaire.columnSous_type_avntg_id),Integer)
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property avp_id() As Integer
            Get
                Return CType(Me(Me.tableAvantage_val_pecuniaire.columnavp_id),Integer)
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.columnavp_id) = value
            End Set
        End Property

        Public Property Avp_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableAvantage_val_pecuniaire.columnAvp_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Avp_desc' dans la table 'Avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.columnAvp_desc) = value
            End Set
        End Property

        Public Property avp_typeDonnees() As Integer
            Get
                Try
                    Return CType(Me(Me.tableAvantage_val_pecuniaire.columnavp_typeDonnees),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'avp_typeDonnees' dans la table 'Avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.columnavp_typeDonnees) = value
            End Set
        End Property

        Public Property avp_valeur() As Decimal
            Get
                Return CType(Me(Me.tableAvantage_val_pecuniaire.columnavp_valeur),Decimal)
            End Get
            Set
                Me(Me.tableAvantage_val_pecuniaire.columnavp_valeur) = value
            End Set
        End Property

        Public Function IsAvp_descNull() As Boolean
            Return Me.IsNull(Me.tableAvantage_val_pecuniaire.columnAvp_desc)
        End Function

        Public Sub SetAvp_descNull()
            Me(Me.tableAvantage_val_pecuniaire.columnAvp_desc) = Convert.DBNull
        End Sub

        Public Function Isavp_typeDonneesNull() As Boolean
            Return Me.IsNull(Me.tableAvantage_val_pecuniaire.columnavp_typeDonnees)
        End Function

        Public Sub Setavp_typeDonneesNull()
            Me(Me.tableAvantage_val_pecuniaire.columnavp_typeDonnees) = Convert.DBNull
        End Sub
    End Class
End Class
