Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_type_periode_renumDataSet
    Inherits DataSet

    Private tableV_type_periode_renum As V_type_periode_renumDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_type_periode_renumDataSet"
        Me.Namespace = "http://tempuri.org/V_type_periode_renumDataSet.xsd"
        Me.tableV_type_periode_renum = New V_type_periode_renumDataTable
        MyBase.Tables.Add(Me.tableV_type_periode_renum)
    End Sub

    Public ReadOnly Property V_type_periode_renum() As V_type_periode_renumDataTable
        Get
            Return Me.tableV_type_periode_renum
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_type_periode_renumDataTable
        Inherits TypedTableBase(Of V_type_periode_renumRow)

        Friend columnID, columnDomaine, columnMessage, columnCommentaireInterne, columnDateCreation, columnDescription As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_type_periode_renum"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_type_periode_renumDataTable = CType(MyBase.Clone,V_type_periode_renumDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnID = MyBase.Columns.Add("ID", GetType(String))
            Me.columnDomaine = MyBase.Columns.Add("Domaine", GetType(String))
            Me.columnMessage = MyBase.Columns.Add("Message", GetType(String))
            Me.columnCommentaireInterne = MyBase.Columns.Add("CommentaireInterne", GetType(String))
            Me.columnDateCreation = MyBase.Columns.Add("DateCreation", GetType(Date))
            Me.columnDescription = MyBase.Columns.Add("Description", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_type_periode_renumRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_type_periode_renumRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_type_periode_renumRow
        Inherits DataRow

        Private tableV_type_periode_renum As V_type_periode_renumDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_type_periode_renum = CType(Me.Table,V_type_periode_renumDataTable)
        End Sub

        Public Property ID() As String
            Get
                Try
                    Return CType(Me(Me.tableV_type_periode_renum.columnID),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'ID' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.columnID) = value
            End Set
        End Property

        Public Property Domaine() As String
            Get
                Try
                    Return CType(Me(Me.tableV_type_periode_renum.columnDomaine),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Domaine' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.columnDomaine) = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Try
                    Return CType(Me(Me.tableV_type_periode_renum.columnMessage),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Message' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.columnMessage) = value
            End Set
        End Property

        Public Property CommentaireInterne() As String
            Get
                Try
                    Return CType(Me(Me.tableV_type_periode_renum.columnCommentaireInterne),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'CommentaireInterne' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.columnCommentaireInterne) = value
            End Set
        End Property

        Public Property DateCreation() As Date
            Get
                Try
                    Return CType(Me(Me.tableV_type_periode_renum.columnDateCreation),Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'DateCreation' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.columnDateCreation) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tableV_type_periode_renum.columnDescription),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Description' dans la table 'V_type_periode_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_type_periode_renum.columnDescription) = value
            End Set
        End Property
    End Class
End Class
