Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Groupe_avantageDataSet
    Inherits DataSet

    Private tableGroupe_avantage As Groupe_avantageDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Groupe_avantageDataSet"
        Me.Namespace = "http://tempuri.org/Groupe_avantageDataSet.xsd"
        Me.tableGroupe_avantage = New Groupe_avantageDataTable
        MyBase.Tables.Add(Me.tableGroupe_avantage)
    End Sub

    Public ReadOnly Property Groupe_avantage() As Groupe_avantageDataTable
        Get
            Return Me.tableGroupe_avantage
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Groupe_avantageDataTable
        Inherits TypedTableBase(Of Groupe_avantageRow)

        Friend columnGroupe_avantage_id, columnnum_group_avantage, columnnom_group_avantage, columnSous_dossierID As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Groupe_avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewGroupe_avantageRow() As Groupe_avantageRow
            Return CType(Me.NewRow,Groupe_avantageRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As Groupe_avantageDataTable = CType(MyBase.Clone,Groupe_avantageDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New Groupe_avantageDataTable
        End Function

        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnnum_group_avantage = MyBase.Columns("num_group_avantage")
            Me.columnnom_group_avantage = MyBase.Columns("nom_group_avantage")
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
        End Sub

        Private Sub InitClass()
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnnum_group_avantage = MyBase.Columns.Add("num_group_avantage", GetType(Integer))
            Me.columnnom_group_avantage = MyBase.Columns.Add("nom_group_avantage", GetType(String))
            Me.columnSous_dossierID = MyBase.Columns.Add("Sous_dossierID", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnGroupe_avantage_id}, true))
            Me.columnGroupe_avantage_id.AutoIncrement = true
            Me.columnGroupe_avantage_id.AutoIncrementSeed = -1
            Me.columnGroupe_avantage_id.AutoIncrementStep = -1
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnnom_group_avantage.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Groupe_avantageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Groupe_avantageRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Groupe_avantageRow
        Inherits DataRow

        Private tableGroupe_avantage As Groupe_avantageDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableGroupe_avantage = CType(Me.Table,Groupe_avantageDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableGroupe_avantage.columnGroupe_avantage_id),Integer)
            End Get
            Set
                Me(Me.tableGroupe_avantage.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property num_group_avantage() As Integer
            Get
                Try
                    Return CType(Me(Me.tableGroupe_avantage.columnnum_group_avantage),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'num_group_avantage' dans la table 'Groupe_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupe_avantage.columnnum_group_avantage) = value
            End Set
        End Property

        Public Property nom_group_avantage() As String
            Get
                Return CType(Me(Me.tableGroupe_avantage.columnnom_group_avantage),String)
            End Get
            Set
                Me(Me.tableGroupe_avantage.columnnom_group_avantage) = value
            End Set
        End Property

        Public Property Sous_dossierID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableGroupe_avantage.columnSous_dossierID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_dossierID' dans la table 'Groupe_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableGroupe_avantage.columnSous_dossierID) = value
            End Set
        End Property

        Public Function Isnum_group_avantageNull() As Boolean
            Return Me.IsNull(Me.tableGroupe_avantage.columnnum_group_avantage)
        End Function

        Public Sub Setnum_group_avantageNull()
            Me(Me.tableGroupe_avantage.columnnum_group_avantage) = Convert.DBNull
        End Sub
    End Class
End Class
