Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Critere_JustificationDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableCritere_Justification As Critere_JustificationDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Critere_Justification() As Critere_JustificationDataTable
        Get
            Return Me.tableCritere_Justification
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Critere_JustificationDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Critere_JustificationDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableCritere_Justification = New Critere_JustificationDataTable
        MyBase.Tables.Add(Me.tableCritere_Justification)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Critere_JustificationDataTable
        Inherits Global.System.Data.TypedTableBase(Of Critere_JustificationRow)
        
        Private columncriter_just_ID As Global.System.Data.DataColumn
        
        Private columncriter_titre_facteur As Global.System.Data.DataColumn
        
        Private columncriter_titre_sous_facteur As Global.System.Data.DataColumn
        
        Private columncriter_sous_facteur_niveau As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Critere_Justification"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property criter_just_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_just_ID
            End Get
        End Property
        
        Public ReadOnly Property criter_titre_facteurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_titre_facteur
            End Get
        End Property
        
        Public ReadOnly Property criter_titre_sous_facteurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_titre_sous_facteur
            End Get
        End Property
        
        Public ReadOnly Property criter_sous_facteur_niveauColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_sous_facteur_niveau
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Critere_JustificationDataTable = CType(MyBase.Clone,Critere_JustificationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Critere_JustificationDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columncriter_just_ID = MyBase.Columns("criter_just_ID")
            Me.columncriter_titre_facteur = MyBase.Columns("criter_titre_facteur")
            Me.columncriter_titre_sous_facteur = MyBase.Columns("criter_titre_sous_facteur")
            Me.columncriter_sous_facteur_niveau = MyBase.Columns("criter_sous_facteur_niveau")
        End Sub
        
        Private Sub InitClass()
            Me.columncriter_just_ID = New Global.System.Data.DataColumn("criter_just_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_just_ID)
            Me.columncriter_titre_facteur = New Global.System.Data.DataColumn("criter_titre_facteur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_titre_facteur)
            Me.columncriter_titre_sous_facteur = New Global.System.Data.DataColumn("criter_titre_sous_facteur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_titre_sous_facteur)
            Me.columncriter_sous_facteur_niveau = New Global.System.Data.DataColumn("criter_sous_facteur_niveau", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_sous_facteur_niveau)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columncriter_just_ID}, true))
            Me.columncriter_just_ID.AllowDBNull = false
            Me.columncriter_just_ID.Unique = true
            Me.columncriter_titre_facteur.AllowDBNull = false
            Me.columncriter_titre_sous_facteur.AllowDBNull = false
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Critere_JustificationRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Critere_JustificationRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Critere_JustificationRow
        Inherits Global.System.Data.DataRow
        
        Private tableCritere_Justification As Critere_JustificationDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCritere_Justification = CType(Me.Table,Critere_JustificationDataTable)
        End Sub
        
        Public Property criter_just_ID() As Integer
            Get
                Return CType(Me(Me.tableCritere_Justification.criter_just_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableCritere_Justification.criter_just_IDColumn) = value
            End Set
        End Property
        
        Public Property criter_titre_facteur() As String
            Get
                Return CType(Me(Me.tableCritere_Justification.criter_titre_facteurColumn),String)
            End Get
            Set
                Me(Me.tableCritere_Justification.criter_titre_facteurColumn) = value
            End Set
        End Property
        
        Public Property criter_titre_sous_facteur() As String
            Get
                Return CType(Me(Me.tableCritere_Justification.criter_titre_sous_facteurColumn),String)
            End Get
            Set
                Me(Me.tableCritere_Justification.criter_titre_sous_facteurColumn) = value
            End Set
        End Property
        
        Public Property criter_sous_facteur_niveau() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCritere_Justification.criter_sous_facteur_niveauColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'criter_sous_facteur_niveau' dans la table 'Critere_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCritere_Justification.criter_sous_facteur_niveauColumn) = value
            End Set
        End Property
        
        Public Function Iscriter_sous_facteur_niveauNull() As Boolean
            Return Me.IsNull(Me.tableCritere_Justification.criter_sous_facteur_niveauColumn)
        End Function
        
        Public Sub Setcriter_sous_facteur_niveauNull()
            Me(Me.tableCritere_Justification.criter_sous_facteur_niveauColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
