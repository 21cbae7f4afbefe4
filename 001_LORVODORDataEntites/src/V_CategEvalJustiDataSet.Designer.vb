Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_CategEvalJustiDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_CategEvalJusti As V_CategEvalJustiDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_CategEvalJusti() As V_CategEvalJustiDataTable
        Get
            Return Me.tableV_CategEvalJusti
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_CategEvalJustiDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_CategEvalJustiDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_CategEvalJusti = New V_CategEvalJustiDataTable
        MyBase.Tables.Add(Me.tableV_CategEvalJusti)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_CategEvalJustiDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_CategEvalJustiRow)
        
        Private columncateg_num As Global.System.Data.DataColumn
        
        Private columncateg_nom As Global.System.Data.DataColumn
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
        Private columncateg_empl_ID As Global.System.Data.DataColumn
        
        Private columncriter_just_ID As Global.System.Data.DataColumn
        
        Private columnevaluation_just_valeur As Global.System.Data.DataColumn
        
        Private columnevaluation_just_texte As Global.System.Data.DataColumn
        
        Private columnCateg_decis_predomin As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_CategEvalJusti"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property categ_numColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_num
            End Get
        End Property
        
        Public ReadOnly Property categ_nomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_nom
            End Get
        End Property
        
        Public ReadOnly Property Sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_dossierID
            End Get
        End Property
        
        Public ReadOnly Property categ_empl_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_empl_ID
            End Get
        End Property
        
        Public ReadOnly Property criter_just_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_just_ID
            End Get
        End Property
        
        Public ReadOnly Property evaluation_just_valeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevaluation_just_valeur
            End Get
        End Property
        
        Public ReadOnly Property evaluation_just_texteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevaluation_just_texte
            End Get
        End Property
        
        Public ReadOnly Property Categ_decis_predominColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCateg_decis_predomin
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_CategEvalJustiDataTable = CType(MyBase.Clone,V_CategEvalJustiDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_CategEvalJustiDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columncateg_num = MyBase.Columns("categ_num")
            Me.columncateg_nom = MyBase.Columns("categ_nom")
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columncriter_just_ID = MyBase.Columns("criter_just_ID")
            Me.columnevaluation_just_valeur = MyBase.Columns("evaluation_just_valeur")
            Me.columnevaluation_just_texte = MyBase.Columns("evaluation_just_texte")
            Me.columnCateg_decis_predomin = MyBase.Columns("Categ_decis_predomin")
        End Sub
        
        Private Sub InitClass()
            Me.columncateg_num = New Global.System.Data.DataColumn("categ_num", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_num)
            Me.columncateg_nom = New Global.System.Data.DataColumn("categ_nom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_nom)
            Me.columnSous_dossierID = New Global.System.Data.DataColumn("Sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossierID)
            Me.columncateg_empl_ID = New Global.System.Data.DataColumn("categ_empl_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_empl_ID)
            Me.columncriter_just_ID = New Global.System.Data.DataColumn("criter_just_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_just_ID)
            Me.columnevaluation_just_valeur = New Global.System.Data.DataColumn("evaluation_just_valeur", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevaluation_just_valeur)
            Me.columnevaluation_just_texte = New Global.System.Data.DataColumn("evaluation_just_texte", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevaluation_just_texte)
            Me.columnCateg_decis_predomin = New Global.System.Data.DataColumn("Categ_decis_predomin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCateg_decis_predomin)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_CategEvalJustiRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_CategEvalJustiRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_CategEvalJustiRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_CategEvalJusti As V_CategEvalJustiDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_CategEvalJusti = CType(Me.Table,V_CategEvalJustiDataTable)
        End Sub
        
        Public Property categ_num() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_CategEvalJusti.categ_numColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_num' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.categ_numColumn) = value
            End Set
        End Property
        
        Public Property categ_nom() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CategEvalJusti.categ_nomColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_nom' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.categ_nomColumn) = value
            End Set
        End Property
        
        Public Property Sous_dossierID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_CategEvalJusti.Sous_dossierIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_dossierID' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        Public Property categ_empl_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_CategEvalJusti.categ_empl_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_empl_ID' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.categ_empl_IDColumn) = value
            End Set
        End Property
        
        Public Property criter_just_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_CategEvalJusti.criter_just_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'criter_just_ID' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.criter_just_IDColumn) = value
            End Set
        End Property
        
        Public Property evaluation_just_valeur() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_CategEvalJusti.evaluation_just_valeurColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'evaluation_just_valeur' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.evaluation_just_valeurColumn) = value
            End Set
        End Property
        
        Public Property evaluation_just_texte() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CategEvalJusti.evaluation_just_texteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'evaluation_just_texte' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.evaluation_just_texteColumn) = value
            End Set
        End Property
        
        Public Property Categ_decis_predomin() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_CategEvalJusti.Categ_decis_predominColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Categ_decis_predomin' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.Categ_decis_predominColumn) = value
            End Set
        End Property
        
        Public Function Isevaluation_just_valeurNull() As Boolean
            Return Me.IsNull(Me.tableV_CategEvalJusti.evaluation_just_valeurColumn)
        End Function
        
        Public Sub Setevaluation_just_valeurNull()
            Me(Me.tableV_CategEvalJusti.evaluation_just_valeurColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isevaluation_just_texteNull() As Boolean
            Return Me.IsNull(Me.tableV_CategEvalJusti.evaluation_just_texteColumn)
        End Function
        
        Public Sub Setevaluation_just_texteNull()
            Me(Me.tableV_CategEvalJusti.evaluation_just_texteColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
