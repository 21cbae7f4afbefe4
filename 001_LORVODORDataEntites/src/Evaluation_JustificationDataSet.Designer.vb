Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Evaluation_JustificationDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableEvaluation_Justification As Evaluation_JustificationDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Evaluation_Justification() As Evaluation_JustificationDataTable
        Get
            Return Me.tableEvaluation_Justification
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Evaluation_JustificationDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Evaluation_JustificationDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableEvaluation_Justification = New Evaluation_JustificationDataTable
        MyBase.Tables.Add(Me.tableEvaluation_Justification)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Evaluation_JustificationDataTable
        Inherits Global.System.Data.TypedTableBase(Of Evaluation_JustificationRow)
        
        Private columncateg_emplo_ID As Global.System.Data.DataColumn
        
        Private columncriter_just_ID As Global.System.Data.DataColumn
        
        Private columnevaluation_just_texte As Global.System.Data.DataColumn
        
        Private columnevaluation_just_valeur As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Evaluation_Justification"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property categ_emplo_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_emplo_ID
            End Get
        End Property
        
        Public ReadOnly Property criter_just_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_just_ID
            End Get
        End Property
        
        Public ReadOnly Property evaluation_just_texteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevaluation_just_texte
            End Get
        End Property
        
        Public ReadOnly Property evaluation_just_valeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnevaluation_just_valeur
            End Get
        End Property
        
        Public Overloads Sub AddEvaluation_JustificationRow(ByVal row As Evaluation_JustificationRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Evaluation_JustificationDataTable = CType(MyBase.Clone,Evaluation_JustificationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Evaluation_JustificationDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columncateg_emplo_ID = MyBase.Columns("categ_emplo_ID")
            Me.columncriter_just_ID = MyBase.Columns("criter_just_ID")
            Me.columnevaluation_just_texte = MyBase.Columns("evaluation_just_texte")
            Me.columnevaluation_just_valeur = MyBase.Columns("evaluation_just_valeur")
        End Sub
        
        Private Sub InitClass()
            Me.columncateg_emplo_ID = New Global.System.Data.DataColumn("categ_emplo_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_emplo_ID)
            Me.columncriter_just_ID = New Global.System.Data.DataColumn("criter_just_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_just_ID)
            Me.columnevaluation_just_texte = New Global.System.Data.DataColumn("evaluation_just_texte", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevaluation_just_texte)
            Me.columnevaluation_just_valeur = New Global.System.Data.DataColumn("evaluation_just_valeur", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnevaluation_just_valeur)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columncateg_emplo_ID, Me.columncriter_just_ID}, true))
            Me.columncateg_emplo_ID.AllowDBNull = false
            Me.columncriter_just_ID.AllowDBNull = false
        End Sub
        
        Public Function NewEvaluation_JustificationRow() As Evaluation_JustificationRow
            Return CType(Me.NewRow,Evaluation_JustificationRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Evaluation_JustificationRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Evaluation_JustificationRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Evaluation_JustificationRow
        Inherits Global.System.Data.DataRow
        
        Private tableEvaluation_Justification As Evaluation_JustificationDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableEvaluation_Justification = CType(Me.Table,Evaluation_JustificationDataTable)
        End Sub
        
        Public Property categ_emplo_ID() As Integer
            Get
                Return CType(Me(Me.tableEvaluation_Justification.categ_emplo_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableEvaluation_Justification.categ_emplo_IDColumn) = value
            End Set
        End Property
        
        Public Property criter_just_ID() As Integer
            Get
                Return CType(Me(Me.tableEvaluation_Justification.criter_just_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableEvaluation_Justification.criter_just_IDColumn) = value
            End Set
        End Property
        
        Public Property evaluation_just_texte() As String
            Get
                Try 
                    Return CType(Me(Me.tableEvaluation_Justification.evaluation_just_texteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'evaluation_just_texte' dans la table 'Evaluation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEvaluation_Justification.evaluation_just_texteColumn) = value
            End Set
        End Property
        
        Public Property evaluation_just_valeur() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEvaluation_Justification.evaluation_just_valeurColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'evaluation_just_valeur' dans la table 'Evaluation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEvaluation_Justification.evaluation_just_valeurColumn) = value
            End Set
        End Property
        
        Public Function Isevaluation_just_texteNull() As Boolean
            Return Me.IsNull(Me.tableEvaluation_Justification.evaluation_just_texteColumn)
        End Function
        
        Public Sub Setevaluation_just_texteNull()
            Me(Me.tableEvaluation_Justification.evaluation_just_texteColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isevaluation_just_valeurNull() As Boolean
            Return Me.IsNull(Me.tableEvaluation_Justification.evaluation_just_valeurColumn)
        End Function
        
        Public Sub Setevaluation_just_valeurNull()
            Me(Me.tableEvaluation_Justification.evaluation_just_valeurColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
