Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Vacances_annuellesDataSet
    Inherits DataSet

    Private tablevacances_annuelles As vacances_annuellesDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Vacances_annuellesDataSet"
        Me.Namespace = "http://tempuri.org/Vacances_annuellesDataSet.xsd"
        Me.tablevacances_annuelles = New vacances_annuellesDataTable
        MyBase.Tables.Add(Me.tablevacances_annuelles)
    End Sub

    Public ReadOnly Property vacances_annuelles() As vacances_annuellesDataTable
        Get
            Return Me.tablevacances_annuelles
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class vacances_annuellesDataTable
        Inherits TypedTableBase(Of vacances_annuellesRow)

        Friend columnGroupe_avantage_id, columnSous_type_avntg_idsous, columnvac_an_id, columnvac_nbr_an_representatif, columnvac_an_num As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "vacances_annuelles"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function Newvacances_annuellesRow() As vacances_annuellesRow
            Return CType(Me.NewRow,vacances_annuellesRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As vacances_annuellesDataTable = CType(MyBase.Clone,vacances_annuellesDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_idsous = MyBase.Columns.Add("Sous_type_avntg_idsous", GetType(Integer))
            Me.columnvac_an_id = MyBase.Columns.Add("vac_an_id", GetType(Integer))
            Me.columnvac_nbr_an_representatif = MyBase.Columns.Add("vac_nbr_an_representatif", GetType(Integer))
            Me.columnvac_an_num = MyBase.Columns.Add("vac_an_num", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnvac_an_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_idsous.AllowDBNull = false
            Me.columnvac_an_id.AutoIncrement = true
            Me.columnvac_an_id.AutoIncrementSeed = -1
            Me.columnvac_an_id.AutoIncrementStep = -1
            Me.columnvac_an_id.AllowDBNull = false
            Me.columnvac_nbr_an_representatif.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New vacances_annuellesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(vacances_annuellesRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class vacances_annuellesRow
        Inherits DataRow

        Private tablevacances_annuelles As vacances_annuellesDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablevacances_annuelles = CType(Me.Table,vacances_annuellesDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tablevacances_annuelles.columnGroupe_avantage_id),Integer)
            End Get
            Set
                Me(Me.tablevacances_annuelles.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_idsous() As Integer
            Get
                Return CType(Me(Me.tablevacances_annuelles.columnSous_type_avntg_idsous),Integer)
            End Get
            Set
                Me(Me.tablevacances_annuelles.columnSous_type_avntg_idsous) = value
            End Set
        End Property

        Public Property vac_an_id() As Integer
            Get
                Return CType(Me(Me.tablevacances_annuelles.columnvac_an_id),Integer)
            End Get
            Set
                Me(Me.tablevacances_annuelles.columnvac_an_id) = value
            End Set
        End Property

        Public Property vac_nbr_an_representatif() As Integer
            Get
                Return CType(Me(Me.tablevacances_annuelles.columnvac_nbr_an_representatif),Integer)
            End Get
            Set
                Me(Me.tablevacances_annuelles.columnvac_nbr_an_representatif) = value
            End Set
        End Property

        Public Property vac_an_num() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevacances_annuelles.columnvac_an_num),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'vac_an_num' dans la table 'vacances_annuelles' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevacances_annuelles.columnvac_an_num) = value
            End Set
        End Property
    End Class
End Class
