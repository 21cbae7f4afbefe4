Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class DomaineValeurDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableDomaineValeur As DomaineValeurDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property DomaineValeur() As DomaineValeurDataTable
        Get
            Return Me.tableDomaineValeur
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "DomaineValeurDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DomaineValeurDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableDomaineValeur = New DomaineValeurDataTable
        MyBase.Tables.Add(Me.tableDomaineValeur)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class DomaineValeurDataTable
        Inherits Global.System.Data.TypedTableBase(Of DomaineValeurRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDomaine As Global.System.Data.DataColumn
        
        Private columnMessage As Global.System.Data.DataColumn
        
        Private columnCommentaireInterne As Global.System.Data.DataColumn
        
        Private columnDateCreation As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "DomaineValeur"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        Public ReadOnly Property DomaineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDomaine
            End Get
        End Property
        
        Public ReadOnly Property MessageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMessage
            End Get
        End Property
        
        Public ReadOnly Property CommentaireInterneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommentaireInterne
            End Get
        End Property
        
        Public ReadOnly Property DateCreationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCreation
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DomaineValeurDataTable = CType(MyBase.Clone,DomaineValeurDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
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
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnDomaine = New Global.System.Data.DataColumn("Domaine", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDomaine)
            Me.columnMessage = New Global.System.Data.DataColumn("Message", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMessage)
            Me.columnCommentaireInterne = New Global.System.Data.DataColumn("CommentaireInterne", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommentaireInterne)
            Me.columnDateCreation = New Global.System.Data.DataColumn("DateCreation", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCreation)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnDomaine.AllowDBNull = false
            Me.columnMessage.AllowDBNull = false
            Me.columnDateCreation.AllowDBNull = false
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DomaineValeurRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DomaineValeurRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DomaineValeurRow
        Inherits Global.System.Data.DataRow
        
        Private tableDomaineValeur As DomaineValeurDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDomaineValeur = CType(Me.Table,DomaineValeurDataTable)
        End Sub
        
        Public Property ID() As String
            Get
                Return CType(Me(Me.tableDomaineValeur.IDColumn),String)
            End Get
            Set
                Me(Me.tableDomaineValeur.IDColumn) = value
            End Set
        End Property
        
        Public Property Domaine() As String
            Get
                Return CType(Me(Me.tableDomaineValeur.DomaineColumn),String)
            End Get
            Set
                Me(Me.tableDomaineValeur.DomaineColumn) = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return CType(Me(Me.tableDomaineValeur.MessageColumn),String)
            End Get
            Set
                Me(Me.tableDomaineValeur.MessageColumn) = value
            End Set
        End Property
        
        Public Property CommentaireInterne() As String
            Get
                Try 
                    Return CType(Me(Me.tableDomaineValeur.CommentaireInterneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'CommentaireInterne' dans la table 'DomaineValeur' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDomaineValeur.CommentaireInterneColumn) = value
            End Set
        End Property
        
        Public Property DateCreation() As Date
            Get
                Return CType(Me(Me.tableDomaineValeur.DateCreationColumn),Date)
            End Get
            Set
                Me(Me.tableDomaineValeur.DateCreationColumn) = value
            End Set
        End Property
        
        Public Function IsCommentaireInterneNull() As Boolean
            Return Me.IsNull(Me.tableDomaineValeur.CommentaireInterneColumn)
        End Function
        
        Public Sub SetCommentaireInterneNull()
            Me(Me.tableDomaineValeur.CommentaireInterneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
