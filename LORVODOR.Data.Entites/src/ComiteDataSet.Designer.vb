Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class ComiteDataSet
    Inherits DataSet

    Private tableComite As ComiteDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "ComiteDataSet"
        Me.Namespace = "http://tempuri.org/ComiteDataSet.xsd"
        Me.tableComite = New ComiteDataTable
        MyBase.Tables.Add(Me.tableComite)
    End Sub

    Public ReadOnly Property Comite() As ComiteDataTable
        Get
            Return Me.tableComite
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class ComiteDataTable
        Inherits TypedTableBase(Of ComiteRow)

        Friend columnComiteID, columnSous_dossierID, columnComiteNomMembre, columnComiteRepresentant As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Comite"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewComiteRow() As ComiteRow
            Return CType(Me.NewRow,ComiteRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As ComiteDataTable = CType(MyBase.Clone,ComiteDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ComiteDataTable
        End Function

        Friend Sub InitVars()
            Me.columnComiteID = MyBase.Columns("ComiteID")
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columnComiteNomMembre = MyBase.Columns("ComiteNomMembre")
            Me.columnComiteRepresentant = MyBase.Columns("ComiteRepresentant")
        End Sub

        Private Sub InitClass()
            Me.columnComiteID = MyBase.Columns.Add("ComiteID", GetType(Integer))
            Me.columnSous_dossierID = MyBase.Columns.Add("Sous_dossierID", GetType(Integer))
            Me.columnComiteNomMembre = MyBase.Columns.Add("ComiteNomMembre", GetType(String))
            Me.columnComiteRepresentant = MyBase.Columns.Add("ComiteRepresentant", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnComiteID}, true))
            Me.columnComiteID.AutoIncrement = true
            Me.columnComiteID.AutoIncrementSeed = -1
            Me.columnComiteID.AutoIncrementStep = -1
            Me.columnComiteID.AllowDBNull = false
            Me.columnSous_dossierID.AllowDBNull = false
            Me.columnComiteNomMembre.AllowDBNull = false
            Me.columnComiteRepresentant.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ComiteRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(ComiteRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class ComiteRow
        Inherits DataRow

        Private tableComite As ComiteDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableComite = CType(Me.Table,ComiteDataTable)
        End Sub

        Public Property ComiteID() As Integer
            Get
                Return CType(Me(Me.tableComite.columnComiteID),Integer)
            End Get
            Set
                Me(Me.tableComite.columnComiteID) = value
            End Set
        End Property

        Public Property Sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableComite.columnSous_dossierID),Integer)
            End Get
            Set
                Me(Me.tableComite.columnSous_dossierID) = value
            End Set
        End Property

        Public Property ComiteNomMembre() As String
            Get
                Return CType(Me(Me.tableComite.columnComiteNomMembre),String)
            End Get
            Set
                Me(Me.tableComite.columnComiteNomMembre) = value
            End Set
        End Property

        Public Property ComiteRepresentant() As String
            Get
                Return CType(Me(Me.tableComite.columnComiteRepresentant),String)
            End Get
            Set
                Me(Me.tableComite.columnComiteRepresentant) = value
            End Set
        End Property
    End Class
End Class
