Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class DossiersDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableDossiers As DossiersDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Dossiers() As DossiersDataTable
        Get
            Return Me.tableDossiers
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "DossiersDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/DossiersDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableDossiers = New DossiersDataTable
        MyBase.Tables.Add(Me.tableDossiers)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class DossiersDataTable
        Inherits Global.System.Data.TypedTableBase(Of DossiersRow)
        
        Private columnDossiersID As Global.System.Data.DataColumn
        
        Private columndoss_nom_entreprise As Global.System.Data.DataColumn
        
        Private columndoss_nom_groupe As Global.System.Data.DataColumn
        
        Private columndoss_path_dossier As Global.System.Data.DataColumn
        
        Private columndoss_Nom_BD As Global.System.Data.DataColumn
        
        Private columndoss_user_nt As Global.System.Data.DataColumn
        
        Private columndoss_estDossierExemple As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Dossiers"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property DossiersIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDossiersID
            End Get
        End Property
        
        Public ReadOnly Property doss_nom_entrepriseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndoss_nom_entreprise
            End Get
        End Property
        
        Public ReadOnly Property doss_nom_groupeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndoss_nom_groupe
            End Get
        End Property
        
        Public ReadOnly Property doss_path_dossierColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndoss_path_dossier
            End Get
        End Property
        
        Public ReadOnly Property doss_Nom_BDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndoss_Nom_BD
            End Get
        End Property
        
        Public ReadOnly Property doss_user_ntColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndoss_user_nt
            End Get
        End Property
        
        Public ReadOnly Property doss_estDossierExempleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndoss_estDossierExemple
            End Get
        End Property
        
        Public Overloads Sub AddDossiersRow(ByVal row As DossiersRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DossiersDataTable = CType(MyBase.Clone,DossiersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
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
            Me.columnDossiersID = New Global.System.Data.DataColumn("DossiersID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDossiersID)
            Me.columndoss_nom_entreprise = New Global.System.Data.DataColumn("doss_nom_entreprise", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndoss_nom_entreprise)
            Me.columndoss_nom_groupe = New Global.System.Data.DataColumn("doss_nom_groupe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndoss_nom_groupe)
            Me.columndoss_path_dossier = New Global.System.Data.DataColumn("doss_path_dossier", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndoss_path_dossier)
            Me.columndoss_Nom_BD = New Global.System.Data.DataColumn("doss_Nom_BD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndoss_Nom_BD)
            Me.columndoss_user_nt = New Global.System.Data.DataColumn("doss_user_nt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndoss_user_nt)
            Me.columndoss_estDossierExemple = New Global.System.Data.DataColumn("doss_estDossierExemple", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndoss_estDossierExemple)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnDossiersID}, true))
            Me.columnDossiersID.AutoIncrement = true
            Me.columnDossiersID.AutoIncrementSeed = -1
            Me.columnDossiersID.AutoIncrementStep = -1
            Me.columnDossiersID.AllowDBNull = false
            Me.columnDossiersID.Unique = true
            Me.columndoss_nom_entreprise.AllowDBNull = false
            Me.columndoss_path_dossier.AllowDBNull = false
            Me.columndoss_Nom_BD.AllowDBNull = false
        End Sub
        
        Public Function NewDossiersRow() As DossiersRow
            Return CType(Me.NewRow,DossiersRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DossiersRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DossiersRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class DossiersRow
        Inherits Global.System.Data.DataRow
        
        Private tableDossiers As DossiersDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDossiers = CType(Me.Table,DossiersDataTable)
        End Sub
        
        Public Property DossiersID() As Integer
            Get
                Return CType(Me(Me.tableDossiers.DossiersIDColumn),Integer)
            End Get
            Set
                Me(Me.tableDossiers.DossiersIDColumn) = value
            End Set
        End Property
        
        Public Property doss_nom_entreprise() As String
            Get
                Return CType(Me(Me.tableDossiers.doss_nom_entrepriseColumn),String)
            End Get
            Set
                Me(Me.tableDossiers.doss_nom_entrepriseColumn) = value
            End Set
        End Property
        
        Public Property doss_nom_groupe() As String
            Get
                Try 
                    Return CType(Me(Me.tableDossiers.doss_nom_groupeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'doss_nom_groupe' dans la table 'Dossiers' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDossiers.doss_nom_groupeColumn) = value
            End Set
        End Property
        
        Public Property doss_path_dossier() As String
            Get
                Return CType(Me(Me.tableDossiers.doss_path_dossierColumn),String)
            End Get
            Set
                Me(Me.tableDossiers.doss_path_dossierColumn) = value
            End Set
        End Property
        
        Public Property doss_Nom_BD() As String
            Get
                Return CType(Me(Me.tableDossiers.doss_Nom_BDColumn),String)
            End Get
            Set
                Me(Me.tableDossiers.doss_Nom_BDColumn) = value
            End Set
        End Property
        
        Public Property doss_user_nt() As String
            Get
                Try 
                    Return CType(Me(Me.tableDossiers.doss_user_ntColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'doss_user_nt' dans la table 'Dossiers' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDossiers.doss_user_ntColumn) = value
            End Set
        End Property
        
        Public Property doss_estDossierExemple() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableDossiers.doss_estDossierExempleColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'doss_estDossierExemple' dans la table 'Dossiers' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDossiers.doss_estDossierExempleColumn) = value
            End Set
        End Property
        
        Public Function Isdoss_nom_groupeNull() As Boolean
            Return Me.IsNull(Me.tableDossiers.doss_nom_groupeColumn)
        End Function
        
        Public Sub Setdoss_nom_groupeNull()
            Me(Me.tableDossiers.doss_nom_groupeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isdoss_user_ntNull() As Boolean
            Return Me.IsNull(Me.tableDossiers.doss_user_ntColumn)
        End Function
        
        Public Sub Setdoss_user_ntNull()
            Me(Me.tableDossiers.doss_user_ntColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isdoss_estDossierExempleNull() As Boolean
            Return Me.IsNull(Me.tableDossiers.doss_estDossierExempleColumn)
        End Function
        
        Public Sub Setdoss_estDossierExempleNull()
            Me(Me.tableDossiers.doss_estDossierExempleColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
