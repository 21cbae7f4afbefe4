Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class DossiersDataSet
    Inherits DataSet

    Private tableDossiers As DossiersDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "DossiersDataSet"
        Me.Namespace = "http://tempuri.org/DossiersDataSet.xsd"
        Me.tableDossiers = New DossiersDataTable
        MyBase.Tables.Add(Me.tableDossiers)
    End Sub

    Public ReadOnly Property Dossiers() As DossiersDataTable
        Get
            Return Me.tableDossiers
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class DossiersDataTable
        Inherits TypedTableBase(Of DossiersRow)

        Friend columnDossiersID, columndoss_nom_entreprise, columndoss_nom_groupe, columndoss_path_dossier, columndoss_Nom_BD, columndoss_user_nt, columndoss_estDossierExemple As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Dossiers"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewDossiersRow() As DossiersRow
            Return CType(Me.NewRow,DossiersRow)
        End Function

        Public Sub AddDossiersRow(ByVal row As DossiersRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As DossiersDataTable = CType(MyBase.Clone,DossiersDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New DossiersDataTable
        End Function

        Friend Sub InitVars()
            Me.columnDossiersID = MyBase.Columns("DossiersID")
            Me.columndoss_nom_entreprise = MyBase.Columns("doss_nom_entreprise")
            Me.columndoss_nom_groupe = MyBase.Columns("doss_nom_groupe")
            Me.columndoss_path_dossier = MyBase.Columns("doss_path_dossier")
            Me.columndoss_Nom_BD = MyBase.Columns("doss_Nom_BD")
            Me.columndoss_user_nt = MyBase.Columns("doss_user_nt")
            Me.columndoss_estDossierExemple = MyBase.Columns("doss_estDossierExemple")
        End Sub

        Private Sub InitClass()
            Me.columnDossiersID = MyBase.Columns.Add("DossiersID", GetType(Integer))
            Me.columndoss_nom_entreprise = MyBase.Columns.Add("doss_nom_entreprise", GetType(String))
            Me.columndoss_nom_groupe = MyBase.Columns.Add("doss_nom_groupe", GetType(String))
            Me.columndoss_path_dossier = MyBase.Columns.Add("doss_path_dossier", GetType(String))
            Me.columndoss_Nom_BD = MyBase.Columns.Add("doss_Nom_BD", GetType(String))
            Me.columndoss_user_nt = MyBase.Columns.Add("doss_user_nt", GetType(String))
            Me.columndoss_estDossierExemple = MyBase.Columns.Add("doss_estDossierExemple", GetType(Boolean))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnDossiersID}, true))
            Me.columnDossiersID.AutoIncrement = true
            Me.columnDossiersID.AutoIncrementSeed = -1
            Me.columnDossiersID.AutoIncrementStep = -1
            Me.columnDossiersID.AllowDBNull = false
            Me.columndoss_nom_entreprise.AllowDBNull = false
            Me.columndoss_path_dossier.AllowDBNull = false
            Me.columndoss_Nom_BD.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New DossiersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(DossiersRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DossiersRow
        Inherits DataRow

        Private tableDossiers As DossiersDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableDossiers = CType(Me.Table,DossiersDataTable)
        End Sub

        Public Property DossiersID() As Integer
            Get
                Return CType(Me(Me.tableDossiers.columnDossiersID),Integer)
            End Get
            Set
                Me(Me.tableDossiers.columnDossiersID) = value
            End Set
        End Property

        Public Property doss_nom_entreprise() As String
            Get
                Return CType(Me(Me.tableDossiers.columndoss_nom_entreprise),String)
            End Get
            Set
                Me(Me.tableDossiers.columndoss_nom_entreprise) = value
            End Set
        End Property

        Public Property doss_nom_groupe() As String
            Get
                Try
                    Return CType(Me(Me.tableDossiers.columndoss_nom_groupe),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'doss_nom_groupe' dans la table 'Dossiers' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDossiers.columndoss_nom_groupe) = value
            End Set
        End Property

        Public Property doss_path_dossier() As String
            Get
                Return CType(Me(Me.tableDossiers.columndoss_path_dossier),String)
            End Get
            Set
                Me(Me.tableDossiers.columndoss_path_dossier) = value
            End Set
        End Property

        Public Property doss_Nom_BD() As String
            Get
                Return CType(Me(Me.tableDossiers.columndoss_Nom_BD),String)
            End Get
            Set
                Me(Me.tableDossiers.columndoss_Nom_BD) = value
            End Set
        End Property

        Public Property doss_user_nt() As String
            Get
                Try
                    Return CType(Me(Me.tableDossiers.columndoss_user_nt),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'doss_user_nt' dans la table 'Dossiers' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDossiers.columndoss_user_nt) = value
            End Set
        End Property

        Public Property doss_estDossierExemple() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableDossiers.columndoss_estDossierExemple),Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'doss_estDossierExemple' dans la table 'Dossiers' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDossiers.columndoss_estDossierExemple) = value
            End Set
        End Property

        Public Function Isdoss_nom_groupeNull() As Boolean
            Return Me.IsNull(Me.tableDossiers.columndoss_nom_groupe)
        End Function

        Public Sub Setdoss_nom_groupeNull()
            Me(Me.tableDossiers.columndoss_nom_groupe) = Convert.DBNull
        End Sub

        Public Function Isdoss_user_ntNull() As Boolean
            Return Me.IsNull(Me.tableDossiers.columndoss_user_nt)
        End Function

        Public Sub Setdoss_user_ntNull()
            Me(Me.tableDossiers.columndoss_user_nt) = Convert.DBNull
        End Sub

        Public Function Isdoss_estDossierExempleNull() As Boolean
            Return Me.IsNull(Me.tableDossiers.columndoss_estDossierExemple)
        End Function

        Public Sub Setdoss_estDossierExempleNull()
            Me(Me.tableDossiers.columndoss_estDossierExemple) = Convert.DBNull
        End Sub
    End Class
End Class
