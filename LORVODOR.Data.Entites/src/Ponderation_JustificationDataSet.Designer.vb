Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Ponderation_JustificationDataSet
    Inherits DataSet

    Private tablePonderation_Justification As Ponderation_JustificationDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Ponderation_JustificationDataSet"
        Me.Namespace = "http://tempuri.org/Ponderation_JustificationDataSet.xsd"
        Me.tablePonderation_Justification = New Ponderation_JustificationDataTable
        MyBase.Tables.Add(Me.tablePonderation_Justification)
    End Sub

    Public ReadOnly Property Ponderation_Justification() As Ponderation_JustificationDataTable
        Get
            Return Me.tablePonderation_Justification
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Ponderation_JustificationDataTable
        Inherits TypedTableBase(Of Ponderation_JustificationRow)

        Friend columncriter_just_ID, columnsous_dossier_ID, columnPonderation_just_texte, columnPonderation_valeur As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Ponderation_Justification"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewPonderation_JustificationRow() As Ponderation_JustificationRow
            Return CType(Me.NewRow,Ponderation_JustificationRow)
        End Function

        Public Sub AddPonderation_JustificationRow(ByVal row As Ponderation_JustificationRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As Ponderation_JustificationDataTable = CType(MyBase.Clone,Ponderation_JustificationDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New Ponderation_JustificationDataTable
        End Function

        Friend Sub InitVars()
            Me.columncriter_just_ID = MyBase.Columns("criter_just_ID")
            Me.columnsous_dossier_ID = MyBase.Columns("sous_dossier_ID")
            Me.columnPonderation_just_texte = MyBase.Columns("Ponderation_just_texte")
            Me.columnPonderation_valeur = MyBase.Columns("Ponderation_valeur")
        End Sub

        Private Sub InitClass()
            Me.columncriter_just_ID = MyBase.Columns.Add("criter_just_ID", GetType(Integer))
            Me.columnsous_dossier_ID = MyBase.Columns.Add("sous_dossier_ID", GetType(Integer))
            Me.columnPonderation_just_texte = MyBase.Columns.Add("Ponderation_just_texte", GetType(String))
            Me.columnPonderation_valeur = MyBase.Columns.Add("Ponderation_valeur", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columncriter_just_ID, Me.columnsous_dossier_ID}, true))
            Me.columncriter_just_ID.AllowDBNull = false
            Me.columnsous_dossier_ID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Ponderation_JustificationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Ponderation_JustificationRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Ponderation_JustificationRow
        Inherits DataRow

        Private tablePonderation_Justification As Ponderation_JustificationDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablePonderation_Justification = CType(Me.Table,Ponderation_JustificationDataTable)
        End Sub

        Public Property criter_just_ID() As Integer
            Get
                Return CType(Me(Me.tablePonderation_Justification.columncriter_just_ID),Integer)
            End Get
            Set
                Me(Me.tablePonderation_Justification.columncriter_just_ID) = value
            End Set
        End Property

        Public Property sous_dossier_ID() As Integer
            Get
                Return CType(Me(Me.tablePonderation_Justification.columnsous_dossier_ID),Integer)
            End Get
            Set
                Me(Me.tablePonderation_Justification.columnsous_dossier_ID) = value
            End Set
        End Property

        Public Property Ponderation_just_texte() As String
            Get
                Try
                    Return CType(Me(Me.tablePonderation_Justification.columnPonderation_just_texte),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_just_texte' dans la table 'Ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePonderation_Justification.columnPonderation_just_texte) = value
            End Set
        End Property

        Public Property Ponderation_valeur() As Integer
            Get
                Try
                    Return CType(Me(Me.tablePonderation_Justification.columnPonderation_valeur),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_valeur' dans la table 'Ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePonderation_Justification.columnPonderation_valeur) = value
            End Set
        End Property

        Public Function IsPonderation_just_texteNull() As Boolean
            Return Me.IsNull(Me.tablePonderation_Justification.columnPonderation_just_texte)
        End Function

        Public Sub SetPonderation_just_texteNull()
            Me(Me.tablePonderation_Justification.columnPonderation_just_texte) = Convert.DBNull
        End Sub

        Public Function IsPonderation_valeurNull() As Boolean
            Return Me.IsNull(Me.tablePonderation_Justification.columnPonderation_valeur)
        End Function

        Public Sub SetPonderation_valeurNull()
            Me(Me.tablePonderation_Justification.columnPonderation_valeur) = Convert.DBNull
        End Sub
    End Class
End Class
