Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class EmploisDataSet
    Inherits DataSet

    Private tableEmplois As EmploisDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "EmploisDataSet"
        Me.Namespace = "http://tempuri.org/EmploisDataSet.xsd"
        Me.tableEmplois = New EmploisDataTable
        MyBase.Tables.Add(Me.tableEmplois)
    End Sub

    Public ReadOnly Property Emplois() As EmploisDataTable
        Get
            Return Me.tableEmplois
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class EmploisDataTable
        Inherits TypedTableBase(Of EmploisRow)

        Friend columnempl_id, columnSous_dossierID, columncateg_empl_ID, columnempl_titre, columnempl_titulaire, columnempl_sexe, columnempl_taux_horaire, columnempl_justification, columnempl_Num As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Emplois"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewEmploisRow() As EmploisRow
            Return CType(Me.NewRow,EmploisRow)
        End Function

        Public Sub AddEmploisRow(ByVal row As EmploisRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As EmploisDataTable = CType(MyBase.Clone,EmploisDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New EmploisDataTable
        End Function

        Friend Sub InitVars()
            Me.columnempl_id = MyBase.Columns("empl_id")
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columnempl_titre = MyBase.Columns("empl_titre")
            Me.columnempl_titulaire = MyBase.Columns("empl_titulaire")
            Me.columnempl_sexe = MyBase.Columns("empl_sexe")
            Me.columnempl_taux_horaire = MyBase.Columns("empl_taux_horaire")
            Me.columnempl_justification = MyBase.Columns("empl_justification")
            Me.columnempl_Num = MyBase.Columns("empl_Num")
        End Sub

        Private Sub InitClass()
            Me.columnempl_id = MyBase.Columns.Add("empl_id", GetType(Integer))
            Me.columnSous_dossierID = MyBase.Columns.Add("Sous_dossierID", GetType(Integer))
            Me.columncateg_empl_ID = MyBase.Columns.Add("categ_empl_ID", GetType(Integer))
            Me.columnempl_titre = MyBase.Columns.Add("empl_titre", GetType(String))
            Me.columnempl_titulaire = MyBase.Columns.Add("empl_titulaire", GetType(String))
            Me.columnempl_sexe = MyBase.Columns.Add("empl_sexe", GetType(String))
            Me.columnempl_taux_horaire = MyBase.Columns.Add("empl_taux_horaire", GetType(Decimal))
            Me.columnempl_justification = MyBase.Columns.Add("empl_justification", GetType(String))
            Me.columnempl_Num = MyBase.Columns.Add("empl_Num", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnempl_id}, true))
            Me.columnempl_id.AutoIncrement = true
            Me.columnempl_id.AutoIncrementSeed = -1
            Me.columnempl_id.AutoIncrementStep = -1
            Me.columnempl_id.AllowDBNull = false
            Me.columnSous_dossierID.AllowDBNull = false
            Me.columnempl_titre.AllowDBNull = false
            Me.columnempl_sexe.AllowDBNull = false
            Me.columnempl_taux_horaire.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New EmploisRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(EmploisRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class EmploisRow
        Inherits DataRow

        Private tableEmplois As EmploisDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableEmplois = CType(Me.Table,EmploisDataTable)
        End Sub

        Public Property empl_id() As Integer
            Get
                Return CType(Me(Me.tableEmplois.columnempl_id),Integer)
            End Get
            Set
                Me(Me.tableEmplois.columnempl_id) = value
            End Set
        End Property

        Public Property Sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableEmplois.columnSous_dossierID),Integer)
            End Get
            Set
                Me(Me.tableEmplois.columnSous_dossierID) = value
            End Set
        End Property

        Public Property categ_empl_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEmplois.columncateg_empl_ID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'categ_empl_ID' dans la table 'Emplois' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmplois.columncateg_empl_ID) = value
            End Set
        End Property

        Public Property empl_titre() As String
            Get
                Return CType(Me(Me.tableEmplois.columnempl_titre),String)
            End Get
            Set
                Me(Me.tableEmplois.columnempl_titre) = value
            End Set
        End Property

        Public Property empl_titulaire() As String
            Get
                Try
                    Return CType(Me(Me.tableEmplois.columnempl_titulaire),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'empl_titulaire' dans la table 'Emplois' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmplois.columnempl_titulaire) = value
            End Set
        End Property

        Public Property empl_sexe() As String
            Get
                Return CType(Me(Me.tableEmplois.columnempl_sexe),String)
            End Get
            Set
                Me(Me.tableEmplois.columnempl_sexe) = value
            End Set
        End Property

        Public Property empl_taux_horaire() As Decimal
            Get
                Return CType(Me(Me.tableEmplois.columnempl_taux_horaire),Decimal)
            End Get
            Set
                Me(Me.tableEmplois.columnempl_taux_horaire) = value
            End Set
        End Property

        Public Property empl_justification() As String
            Get
                Try
                    Return CType(Me(Me.tableEmplois.columnempl_justification),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'empl_justification' dans la table 'Emplois' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmplois.columnempl_justification) = value
            End Set
        End Property

        Public Property empl_Num() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEmplois.columnempl_Num),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'empl_Num' dans la table 'Emplois' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEmplois.columnempl_Num) = value
            End Set
        End Property

        Public Function Iscateg_empl_IDNull() As Boolean
            Return Me.IsNull(Me.tableEmplois.columncateg_empl_ID)
        End Function

        Public Sub Setcateg_empl_IDNull()
            Me(Me.tableEmplois.columncateg_empl_ID) = Convert.DBNull
        End Sub

        Public Function Isempl_titulaireNull() As Boolean
            Return Me.IsNull(Me.tableEmplois.columnempl_titulaire)
        End Function

        Public Sub Setempl_titulaireNull()
            Me(Me.tableEmplois.columnempl_titulaire) = Convert.DBNull
        End Sub

        Public Function Isempl_justificationNull() As Boolean
            Return Me.IsNull(Me.tableEmplois.columnempl_justification)
        End Function

        Public Sub Setempl_justificationNull()
            Me(Me.tableEmplois.columnempl_justification) = Convert.DBNull
        End Sub

        Public Function Isempl_NumNull() As Boolean
            Return Me.IsNull(Me.tableEmplois.columnempl_Num)
        End Function

        Public Sub Setempl_NumNull()
            Me(Me.tableEmplois.columnempl_Num) = Convert.DBNull
        End Sub
    End Class
End Class
