Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Catgr_calcl_comprDataSet
    Inherits DataSet

    Private tableCatgr_calcl_compr As catgr_calcl_comprDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Catgr_calcl_comprDataSet"
        Me.Namespace = "http://tempuri.org/Catgr_calcl_comprDataSet.xsd"
        Me.tableCatgr_calcl_compr = New catgr_calcl_comprDataTable
        MyBase.Tables.Add(Me.tableCatgr_calcl_compr)
    End Sub

    Public ReadOnly Property Catgr_calcl_compr() As catgr_calcl_comprDataTable
        Get
            Return Me.tableCatgr_calcl_compr
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class catgr_calcl_comprDataTable
        Inherits TypedTableBase(Of catgr_calcl_comprRow)

        Friend columnsous_dossierID, columncateg_choix_mod_ind, columncatgr_id_CEPF, columncatgr_id_CEPM As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Catgr_calcl_compr"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As catgr_calcl_comprDataTable = CType(MyBase.Clone,catgr_calcl_comprDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New catgr_calcl_comprDataTable
        End Function

        Friend Sub InitVars()
            Me.columnsous_dossierID = MyBase.Columns("sous_dossierID")
            Me.columncateg_choix_mod_ind = MyBase.Columns("categ_choix_mod_ind")
            Me.columncatgr_id_CEPF = MyBase.Columns("catgr_id_CEPF")
            Me.columncatgr_id_CEPM = MyBase.Columns("catgr_id_CEPM")
        End Sub

        Private Sub InitClass()
            Me.columnsous_dossierID = MyBase.Columns.Add("sous_dossierID", GetType(Integer))
            Me.columncateg_choix_mod_ind = MyBase.Columns.Add("categ_choix_mod_ind", GetType(Integer))
            Me.columncatgr_id_CEPF = MyBase.Columns.Add("catgr_id_CEPF", GetType(Integer))
            Me.columncatgr_id_CEPM = MyBase.Columns.Add("catgr_id_CEPM", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columncateg_choix_mod_ind, Me.columncatgr_id_CEPF, Me.columncatgr_id_CEPM, Me.columnsous_dossierID}, true))
            Me.columnsous_dossierID.AllowDBNull = false
            Me.columncateg_choix_mod_ind.AllowDBNull = false
            Me.columncatgr_id_CEPF.AllowDBNull = false
            Me.columncatgr_id_CEPM.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New catgr_calcl_comprRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(catgr_calcl_comprRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class catgr_calcl_comprRow
        Inherits DataRow

        Private tableCatgr_calcl_compr As catgr_calcl_comprDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableCatgr_calcl_compr = CType(Me.Table,catgr_calcl_comprDataTable)
        End Sub

        Public Property sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableCatgr_calcl_compr.columnsous_dossierID),Integer)
            End Get
            Set
                Me(Me.tableCatgr_calcl_compr.columnsous_dossierID) = value
            End Set
        End Property

        Public Property categ_choix_mod_ind() As Integer
            Get
                Return CType(Me(Me.tableCatgr_calcl_compr.columncateg_choix_mod_ind),Integer)
            End Get
            Set
                Me(Me.tableCatgr_calcl_compr.columncateg_choix_mod_ind) = value
            End Set
        End Property

        Public Property catgr_id_CEPF() As Integer
            Get
                Return CType(Me(Me.tableCatgr_calcl_compr.columncatgr_id_CEPF),Integer)
            End Get
            Set
                Me(Me.tableCatgr_calcl_compr.columncatgr_id_CEPF) = value
            End Set
        End Property

        Public Property catgr_id_CEPM() As Integer
            Get
                Return CType(Me(Me.tableCatgr_calcl_compr.columncatgr_id_CEPM),Integer)
            End Get
            Set
                Me(Me.tableCatgr_calcl_compr.columncatgr_id_CEPM) = value
            End Set
        End Property
    End Class
End Class
