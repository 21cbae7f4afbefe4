Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class ComiteDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableComite As ComiteDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Comite() As ComiteDataTable
        Get
            Return Me.tableComite
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "ComiteDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/ComiteDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableComite = New ComiteDataTable
        MyBase.Tables.Add(Me.tableComite)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class ComiteDataTable
        Inherits Global.System.Data.TypedTableBase(Of ComiteRow)
        
        Private columnComiteID As Global.System.Data.DataColumn
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
        Private columnComiteNomMembre As Global.System.Data.DataColumn
        
        Private columnComiteRepresentant As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Comite"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property ComiteIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComiteID
            End Get
        End Property
        
        Public ReadOnly Property Sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_dossierID
            End Get
        End Property
        
        Public ReadOnly Property ComiteNomMembreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComiteNomMembre
            End Get
        End Property
        
        Public ReadOnly Property ComiteRepresentantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnComiteRepresentant
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ComiteDataTable = CType(MyBase.Clone,ComiteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ComiteDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnComiteID = MyBase.Columns("ComiteID")
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columnComiteNomMembre = MyBase.Columns("ComiteNomMembre")
            Me.columnComiteRepresentant = MyBase.Columns("ComiteRepresentant")
        End Sub
        
        Private Sub InitClass()
            Me.columnComiteID = New Global.System.Data.DataColumn("ComiteID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComiteID)
            Me.columnSous_dossierID = New Global.System.Data.DataColumn("Sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossierID)
            Me.columnComiteNomMembre = New Global.System.Data.DataColumn("ComiteNomMembre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComiteNomMembre)
            Me.columnComiteRepresentant = New Global.System.Data.DataColumn("ComiteRepresentant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnComiteRepresentant)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnComiteID}, true))
            Me.columnComiteID.AutoIncrement = true
            Me.columnComiteID.AutoIncrementSeed = -1
            Me.columnComiteID.AutoIncrementStep = -1
            Me.columnComiteID.AllowDBNull = false
            Me.columnComiteID.Unique = true
            Me.columnSous_dossierID.AllowDBNull = false
            Me.columnComiteNomMembre.AllowDBNull = false
            Me.columnComiteRepresentant.AllowDBNull = false
        End Sub
        
        Public Function NewComiteRow() As ComiteRow
            Return CType(Me.NewRow,ComiteRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ComiteRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ComiteRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class ComiteRow
        Inherits Global.System.Data.DataRow
        
        Private tableComite As ComiteDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableComite = CType(Me.Table,ComiteDataTable)
        End Sub
        
        Public Property ComiteID() As Integer
            Get
                Return CType(Me(Me.tableComite.ComiteIDColumn),Integer)
            End Get
            Set
                Me(Me.tableComite.ComiteIDColumn) = value
            End Set
        End Property
        
        Public Property Sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableComite.Sous_dossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tableComite.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        Public Property ComiteNomMembre() As String
            Get
                Return CType(Me(Me.tableComite.ComiteNomMembreColumn),String)
            End Get
            Set
                Me(Me.tableComite.ComiteNomMembreColumn) = value
            End Set
        End Property
        
        Public Property ComiteRepresentant() As String
            Get
                Return CType(Me(Me.tableComite.ComiteRepresentantColumn),String)
            End Get
            Set
                Me(Me.tableComite.ComiteRepresentantColumn) = value
            End Set
        End Property
    End Class
End Class
