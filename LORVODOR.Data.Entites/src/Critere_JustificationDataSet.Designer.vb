Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Critere_JustificationDataSet
    Inherits DataSet

    Private tableCritere_Justification As Critere_JustificationDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Critere_JustificationDataSet"
        Me.Namespace = "http://tempuri.org/Critere_JustificationDataSet.xsd"
        Me.tableCritere_Justification = New Critere_JustificationDataTable
        MyBase.Tables.Add(Me.tableCritere_Justification)
    End Sub

    Public ReadOnly Property Critere_Justification() As Critere_JustificationDataTable
        Get
            Return Me.tableCritere_Justification
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Critere_JustificationDataTable
        Inherits TypedTableBase(Of Critere_JustificationRow)

        Friend columncriter_just_ID, columncriter_titre_facteur, columncriter_titre_sous_facteur, columncriter_sous_facteur_niveau As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Critere_Justification"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As Critere_JustificationDataTable = CType(MyBase.Clone,Critere_JustificationDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New Critere_JustificationDataTable
        End Function

        Friend Sub InitVars()
            Me.columncriter_just_ID = MyBase.Columns("criter_just_ID")
            Me.columncriter_titre_facteur = MyBase.Columns("criter_titre_facteur")
            Me.columncriter_titre_sous_facteur = MyBase.Columns("criter_titre_sous_facteur")
            Me.columncriter_sous_facteur_niveau = MyBase.Columns("criter_sous_facteur_niveau")
        End Sub

        Private Sub InitClass()
            Me.columncriter_just_ID = MyBase.Columns.Add("criter_just_ID", GetType(Integer))
            Me.columncriter_titre_facteur = MyBase.Columns.Add("criter_titre_facteur", GetType(String))
            Me.columncriter_titre_sous_facteur = MyBase.Columns.Add("criter_titre_sous_facteur", GetType(String))
            Me.columncriter_sous_facteur_niveau = MyBase.Columns.Add("criter_sous_facteur_niveau", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columncriter_just_ID}, true))
            Me.columncriter_just_ID.AllowDBNull = false
            Me.columncriter_titre_facteur.AllowDBNull = false
            Me.columncriter_titre_sous_facteur.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Critere_JustificationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Critere_JustificationRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Critere_JustificationRow
        Inherits DataRow

        Private tableCritere_Justification As Critere_JustificationDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableCritere_Justification = CType(Me.Table,Critere_JustificationDataTable)
        End Sub

        Public Property criter_just_ID() As Integer
            Get
                Return CType(Me(Me.tableCritere_Justification.columncriter_just_ID),Integer)
            End Get
            Set
                Me(Me.tableCritere_Justification.columncriter_just_ID) = value
            End Set
        End Property

        Public Property criter_titre_facteur() As String
            Get
                Return CType(Me(Me.tableCritere_Justification.columncriter_titre_facteur),String)
            End Get
            Set
                Me(Me.tableCritere_Justification.columncriter_titre_facteur) = value
            End Set
        End Property

        Public Property criter_titre_sous_facteur() As String
            Get
                Return CType(Me(Me.tableCritere_Justification.columncriter_titre_sous_facteur),String)
            End Get
            Set
                Me(Me.tableCritere_Justification.columncriter_titre_sous_facteur) = value
            End Set
        End Property

        Public Property criter_sous_facteur_niveau() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCritere_Justification.columncriter_sous_facteur_niveau),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'criter_sous_facteur_niveau' dans la table 'Critere_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCritere_Justification.columncriter_sous_facteur_niveau) = value
            End Set
        End Property

        Public Function Iscriter_sous_facteur_niveauNull() As Boolean
            Return Me.IsNull(Me.tableCritere_Justification.columncriter_sous_facteur_niveau)
        End Function

        Public Sub Setcriter_sous_facteur_niveauNull()
            Me(Me.tableCritere_Justification.columncriter_sous_facteur_niveau) = Convert.DBNull
        End Sub
    End Class
End Class
