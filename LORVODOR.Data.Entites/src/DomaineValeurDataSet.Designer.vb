Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class DomaineValeurDataSet
    Inherits DataSet

    Private tableDomaineValeur As DomaineValeurDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "DomaineValeurDataSet"
        Me.Namespace = "http://tempuri.org/DomaineValeurDataSet.xsd"
        Me.tableDomaineValeur = New DomaineValeurDataTable
        MyBase.Tables.Add(Me.tableDomaineValeur)
    End Sub

    Public ReadOnly Property DomaineValeur() As DomaineValeurDataTable
        Get
            Return Me.tableDomaineValeur
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class DomaineValeurDataTable
        Inherits TypedTableBase(Of DomaineValeurRow)

        Friend columnID, columnDomaine, columnMessage, columnCommentaireInterne, columnDateCreation As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "DomaineValeur"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As DomaineValeurDataTable = CType(MyBase.Clone,DomaineValeurDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New DomaineValeurDataTable
        End Function

        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDomaine = MyBase.Columns("Domaine")
            Me.columnMessage = MyBase.Columns("Message")
            Me.columnCommentaireInterne = MyBase.Columns("CommentaireInterne")
            Me.columnDateCreation = MyBase.Columns("DateCreation")
        End Sub

        Private Sub InitClass()
            Me.columnID = MyBase.Columns.Add("ID", GetType(String))
            Me.columnDomaine = MyBase.Columns.Add("Domaine", GetType(String))
            Me.columnMessage = MyBase.Columns.Add("Message", GetType(String))
            Me.columnCommentaireInterne = MyBase.Columns.Add("CommentaireInterne", GetType(String))
            Me.columnDateCreation = MyBase.Columns.Add("DateCreation", GetType(Date))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnDomaine.AllowDBNull = false
            Me.columnMessage.AllowDBNull = false
            Me.columnDateCreation.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New DomaineValeurRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(DomaineValeurRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DomaineValeurRow
        Inherits DataRow

        Private tableDomaineValeur As DomaineValeurDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableDomaineValeur = CType(Me.Table,DomaineValeurDataTable)
        End Sub

        Public Property ID() As String
            Get
                Return CType(Me(Me.tableDomaineValeur.columnID),String)
            End Get
            Set
                Me(Me.tableDomaineValeur.columnID) = value
            End Set
        End Property

        Public Property Domaine() As String
            Get
                Return CType(Me(Me.tableDomaineValeur.columnDomaine),String)
            End Get
            Set
                Me(Me.tableDomaineValeur.columnDomaine) = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return CType(Me(Me.tableDomaineValeur.columnMessage),String)
            End Get
            Set
                Me(Me.tableDomaineValeur.columnMessage) = value
            End Set
        End Property

        Public Property CommentaireInterne() As String
            Get
                Try
                    Return CType(Me(Me.tableDomaineValeur.columnCommentaireInterne),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'CommentaireInterne' dans la table 'DomaineValeur' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDomaineValeur.columnCommentaireInterne) = value
            End Set
        End Property

        Public Property DateCreation() As Date
            Get
                Return CType(Me(Me.tableDomaineValeur.columnDateCreation),Date)
            End Get
            Set
                Me(Me.tableDomaineValeur.columnDateCreation) = value
            End Set
        End Property

        Public Function IsCommentaireInterneNull() As Boolean
            Return Me.IsNull(Me.tableDomaineValeur.columnCommentaireInterne)
        End Function

        Public Sub SetCommentaireInterneNull()
            Me(Me.tableDomaineValeur.columnCommentaireInterne) = Convert.DBNull
        End Sub
    End Class
End Class
