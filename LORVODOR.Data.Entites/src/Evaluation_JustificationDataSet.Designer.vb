Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Evaluation_JustificationDataSet
    Inherits DataSet

    Private tableEvaluation_Justification As Evaluation_JustificationDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Evaluation_JustificationDataSet"
        Me.Namespace = "http://tempuri.org/Evaluation_JustificationDataSet.xsd"
        Me.tableEvaluation_Justification = New Evaluation_JustificationDataTable
        MyBase.Tables.Add(Me.tableEvaluation_Justification)
    End Sub

    Public ReadOnly Property Evaluation_Justification() As Evaluation_JustificationDataTable
        Get
            Return Me.tableEvaluation_Justification
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Evaluation_JustificationDataTable
        Inherits TypedTableBase(Of Evaluation_JustificationRow)

        Friend columncateg_emplo_ID, columncriter_just_ID, columnevaluation_just_texte, columnevaluation_just_valeur As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Evaluation_Justification"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewEvaluation_JustificationRow() As Evaluation_JustificationRow
            Return CType(Me.NewRow,Evaluation_JustificationRow)
        End Function

        Public Sub AddEvaluation_JustificationRow(ByVal row As Evaluation_JustificationRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As Evaluation_JustificationDataTable = CType(MyBase.Clone,Evaluation_JustificationDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New Evaluation_JustificationDataTable
        End Function

        Friend Sub InitVars()
            Me.columncateg_emplo_ID = MyBase.Columns("categ_emplo_ID")
            Me.columncriter_just_ID = MyBase.Columns("criter_just_ID")
            Me.columnevaluation_just_texte = MyBase.Columns("evaluation_just_texte")
            Me.columnevaluation_just_valeur = MyBase.Columns("evaluation_just_valeur")
        End Sub

        Private Sub InitClass()
            Me.columncateg_emplo_ID = MyBase.Columns.Add("categ_emplo_ID", GetType(Integer))
            Me.columncriter_just_ID = MyBase.Columns.Add("criter_just_ID", GetType(Integer))
            Me.columnevaluation_just_texte = MyBase.Columns.Add("evaluation_just_texte", GetType(String))
            Me.columnevaluation_just_valeur = MyBase.Columns.Add("evaluation_just_valeur", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columncateg_emplo_ID, Me.columncriter_just_ID}, true))
            Me.columncateg_emplo_ID.AllowDBNull = false
            Me.columncriter_just_ID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Evaluation_JustificationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Evaluation_JustificationRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Evaluation_JustificationRow
        Inherits DataRow

        Private tableEvaluation_Justification As Evaluation_JustificationDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableEvaluation_Justification = CType(Me.Table,Evaluation_JustificationDataTable)
        End Sub

        Public Property categ_emplo_ID() As Integer
            Get
                Return CType(Me(Me.tableEvaluation_Justification.columncateg_emplo_ID),Integer)
            End Get
            Set
                Me(Me.tableEvaluation_Justification.columncateg_emplo_ID) = value
            End Set
        End Property

        Public Property criter_just_ID() As Integer
            Get
                Return CType(Me(Me.tableEvaluation_Justification.columncriter_just_ID),Integer)
            End Get
            Set
                Me(Me.tableEvaluation_Justification.columncriter_just_ID) = value
            End Set
        End Property

        Public Property evaluation_just_texte() As String
            Get
                Try
                    Return CType(Me(Me.tableEvaluation_Justification.columnevaluation_just_texte),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'evaluation_just_texte' dans la table 'Evaluation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEvaluation_Justification.columnevaluation_just_texte) = value
            End Set
        End Property

        Public Property evaluation_just_valeur() As Integer
            Get
                Try
                    Return CType(Me(Me.tableEvaluation_Justification.columnevaluation_just_valeur),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'evaluation_just_valeur' dans la table 'Evaluation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEvaluation_Justification.columnevaluation_just_valeur) = value
            End Set
        End Property

        Public Function Isevaluation_just_texteNull() As Boolean
            Return Me.IsNull(Me.tableEvaluation_Justification.columnevaluation_just_texte)
        End Function

        Public Sub Setevaluation_just_texteNull()
            Me(Me.tableEvaluation_Justification.columnevaluation_just_texte) = Convert.DBNull
        End Sub

        Public Function Isevaluation_just_valeurNull() As Boolean
            Return Me.IsNull(Me.tableEvaluation_Justification.columnevaluation_just_valeur)
        End Function

        Public Sub Setevaluation_just_valeurNull()
            Me(Me.tableEvaluation_Justification.columnevaluation_just_valeur) = Convert.DBNull
        End Sub
    End Class
End Class
