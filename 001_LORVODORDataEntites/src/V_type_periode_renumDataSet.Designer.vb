Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_type_periode_renumDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_type_periode_renum As V_type_periode_renumDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_type_periode_renum() As V_type_periode_renumDataTable
        Get
            Return Me.tableV_type_periode_renum
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_type_periode_renumDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_type_periode_renumDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_type_periode_renum = New V_type_periode_renumDataTable
        MyBase.Tables.Add(Me.tableV_type_periode_renum)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_type_periode_renumDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_type_periode_renumRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnDomaine As Global.System.Data.DataColumn
        
        Private columnMessage As Global.System.Data.DataColumn
        
        Private columnCommentaireInterne As Global.System.Data.DataColumn
        
        Private columnDateCreation As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_type_periode_renum"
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
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_type_periode_renumDataTable = CType(MyBase.Clone,V_type_periode_renumDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_type_periode_renumDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnDomaine = MyBase.Columns("Domaine")
            Me.columnMessage = MyBase.Columns("Message")
            Me.columnCommentaireInterne = MyBase.Columns("CommentaireInterne")
            Me.columnDateCreation = MyBase.Columns("DateCreation")
            Me.columnDescription = MyBase.Columns("Description")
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
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_type_periode_renumRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_type_periode_renumRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_type_periode_renumRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_type_periode_renum As V_type_periode_renumDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_type_periode_renum = CType(Me.Table,V_type_periode_renumDataTable)
        End Sub
        
        Public Property ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_type_periode_renum.IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ID' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.IDColumn) = value
            End Set
        End Property
        
        Public Property Domaine() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_type_periode_renum.DomaineColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Domaine' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.DomaineColumn) = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_type_periode_renum.MessageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Message' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.MessageColumn) = value
            End Set
        End Property
        
        Public Property CommentaireInterne() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_type_periode_renum.CommentaireInterneColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'CommentaireInterne' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.CommentaireInterneColumn) = value
            End Set
        End Property
        
        Public Property DateCreation() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_type_periode_renum.DateCreationColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DateCreation' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.DateCreationColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_type_periode_renum.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Description' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.DescriptionColumn) = value
            End Set
        End Property
    End Class
End Class
