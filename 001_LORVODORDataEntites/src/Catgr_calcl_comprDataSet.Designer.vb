Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Catgr_calcl_comprDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCatgr_calcl_compr As catgr_calcl_comprDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Catgr_calcl_compr() As catgr_calcl_comprDataTable
        Get
            Return Me.tableCatgr_calcl_compr
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Catgr_calcl_comprDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Catgr_calcl_comprDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableCatgr_calcl_compr = New catgr_calcl_comprDataTable
        MyBase.Tables.Add(Me.tableCatgr_calcl_compr)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class catgr_calcl_comprDataTable
        Inherits Global.System.Data.TypedTableBase(Of catgr_calcl_comprRow)
        
        Private columnsous_dossierID As Global.System.Data.DataColumn
        
        Private columncateg_choix_mod_ind As Global.System.Data.DataColumn
        
        Private columncatgr_id_CEPF As Global.System.Data.DataColumn
        
        Private columncatgr_id_CEPM As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Catgr_calcl_compr"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsous_dossierID
            End Get
        End Property
        
        Public ReadOnly Property categ_choix_mod_indColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_choix_mod_ind
            End Get
        End Property
        
        Public ReadOnly Property catgr_id_CEPFColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncatgr_id_CEPF
            End Get
        End Property
        
        Public ReadOnly Property catgr_id_CEPMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncatgr_id_CEPM
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As catgr_calcl_comprDataTable = CType(MyBase.Clone,catgr_calcl_comprDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New catgr_calcl_comprDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnsous_dossierID = MyBase.Columns("sous_dossierID")
            Me.columncateg_choix_mod_ind = MyBase.Columns("categ_choix_mod_ind")
            Me.columncatgr_id_CEPF = MyBase.Columns("catgr_id_CEPF")
            Me.columncatgr_id_CEPM = MyBase.Columns("catgr_id_CEPM")
        End Sub
        
        Private Sub InitClass()
            Me.columnsous_dossierID = New Global.System.Data.DataColumn("sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsous_dossierID)
            Me.columncateg_choix_mod_ind = New Global.System.Data.DataColumn("categ_choix_mod_ind", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_choix_mod_ind)
            Me.columncatgr_id_CEPF = New Global.System.Data.DataColumn("catgr_id_CEPF", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncatgr_id_CEPF)
            Me.columncatgr_id_CEPM = New Global.System.Data.DataColumn("catgr_id_CEPM", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncatgr_id_CEPM)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columncateg_choix_mod_ind, Me.columncatgr_id_CEPF, Me.columncatgr_id_CEPM, Me.columnsous_dossierID}, true))
            Me.columnsous_dossierID.AllowDBNull = false
            Me.columncateg_choix_mod_ind.AllowDBNull = false
            Me.columncatgr_id_CEPF.AllowDBNull = false
            Me.columncatgr_id_CEPM.AllowDBNull = false
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New catgr_calcl_comprRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(catgr_calcl_comprRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class catgr_calcl_comprRow
        Inherits Global.System.Data.DataRow
        
        Private tableCatgr_calcl_compr As catgr_calcl_comprDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCatgr_calcl_compr = CType(Me.Table,catgr_calcl_comprDataTable)
        End Sub
        
        Public Property sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableCatgr_calcl_compr.sous_dossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tableCatgr_calcl_compr.sous_dossierIDColumn) = value
            End Set
        End Property
        
        Public Property categ_choix_mod_ind() As Integer
            Get
                Return CType(Me(Me.tableCatgr_calcl_compr.categ_choix_mod_indColumn),Integer)
            End Get
            Set
                Me(Me.tableCatgr_calcl_compr.categ_choix_mod_indColumn) = value
            End Set
        End Property
        
        Public Property catgr_id_CEPF() As Integer
            Get
                Return CType(Me(Me.tableCatgr_calcl_compr.catgr_id_CEPFColumn),Integer)
            End Get
            Set
                Me(Me.tableCatgr_calcl_compr.catgr_id_CEPFColumn) = value
            End Set
        End Property
        
        Public Property catgr_id_CEPM() As Integer
            Get
                Return CType(Me(Me.tableCatgr_calcl_compr.catgr_id_CEPMColumn),Integer)
            End Get
            Set
                Me(Me.tableCatgr_calcl_compr.catgr_id_CEPMColumn) = value
            End Set
        End Property
    End Class
End Class
