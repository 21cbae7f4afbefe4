Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_CategEvalJustiDataSet
    Inherits DataSet

    Private tableV_CategEvalJusti As V_CategEvalJustiDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_CategEvalJustiDataSet"
        Me.Namespace = "http://tempuri.org/V_CategEvalJustiDataSet.xsd"
        Me.tableV_CategEvalJusti = New V_CategEvalJustiDataTable
        MyBase.Tables.Add(Me.tableV_CategEvalJusti)
    End Sub

    Public ReadOnly Property V_CategEvalJusti() As V_CategEvalJustiDataTable
        Get
            Return Me.tableV_CategEvalJusti
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_CategEvalJustiDataTable
        Inherits TypedTableBase(Of V_CategEvalJustiRow)

        Friend columncateg_num, columncateg_nom, columnSous_dossierID, columncateg_empl_ID, columncriter_just_ID, columnevaluation_just_valeur, columnevaluation_just_texte, columnCateg_decis_predomin As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_CategEvalJusti"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_CategEvalJustiDataTable = CType(MyBase.Clone,V_CategEvalJustiDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columncateg_num = MyBase.Columns.Add("categ_num", GetType(Integer))
            Me.columncateg_nom = MyBase.Columns.Add("categ_nom", GetType(String))
            Me.columnSous_dossierID = MyBase.Columns.Add("Sous_dossierID", GetType(Integer))
            Me.columncateg_empl_ID = MyBase.Columns.Add("categ_empl_ID", GetType(Integer))
            Me.columncriter_just_ID = MyBase.Columns.Add("criter_just_ID", GetType(Integer))
            Me.columnevaluation_just_valeur = MyBase.Columns.Add("evaluation_just_valeur", GetType(Integer))
            Me.columnevaluation_just_texte = MyBase.Columns.Add("evaluation_just_texte", GetType(String))
            Me.columnCateg_decis_predomin = MyBase.Columns.Add("Categ_decis_predomin", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_CategEvalJustiRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_CategEvalJustiRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_CategEvalJustiRow
        Inherits DataRow

        Private tableV_CategEvalJusti As V_CategEvalJustiDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_CategEvalJusti = CType(Me.Table,V_CategEvalJustiDataTable)
        End Sub

        Public Property categ_num() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_CategEvalJusti.columncateg_num),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'categ_num' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.columncateg_num) = value
            End Set
        End Property

        Public Property categ_nom() As String
            Get
                Try
                    Return CType(Me(Me.tableV_CategEvalJusti.columncateg_nom),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'categ_nom' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.columncateg_nom) = value
            End Set
        End Property

        Public Property Sous_dossierID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_CategEvalJusti.columnSous_dossierID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_dossierID' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.columnSous_dossierID) = value
            End Set
        End Property

        Public Property categ_empl_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_CategEvalJusti.columncateg_empl_ID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'categ_empl_ID' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.columncateg_empl_ID) = value
            End Set
        End Property

        Public Property criter_just_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_CategEvalJusti.columncriter_just_ID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'criter_just_ID' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.columncriter_just_ID) = value
            End Set
        End Property

        Public Property evaluation_just_valeur() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_CategEvalJusti.columnevaluation_just_valeur),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'evaluation_just_valeur' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.columnevaluation_just_valeur) = value
            End Set
        End Property

        Public Property evaluation_just_texte() As String
            Get
                Try
                    Return CType(Me(Me.tableV_CategEvalJusti.columnevaluation_just_texte),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'evaluation_just_texte' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.columnevaluation_just_texte) = value
            End Set
        End Property

        Public Property Categ_decis_predomin() As String
            Get
                Try
                    Return CType(Me(Me.tableV_CategEvalJusti.columnCateg_decis_predomin),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Categ_decis_predomin' dans la table 'V_CategEvalJusti' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_CategEvalJusti.columnCateg_decis_predomin) = value
            End Set
        End Property

        Public Function Isevaluation_just_valeurNull() As Boolean
            Return Me.IsNull(Me.tableV_CategEvalJusti.columnevaluation_just_valeur)
        End Function

        Public Sub Setevaluation_just_valeurNull()
            Me(Me.tableV_CategEvalJusti.columnevaluation_just_valeur) = Convert.DBNull
        End Sub

        Public Function Isevaluation_just_texteNull() As Boolean
            Return Me.IsNull(Me.tableV_CategEvalJusti.columnevaluation_just_texte)
        End Function

        Public Sub Setevaluation_just_texteNull()
            Me(Me.tableV_CategEvalJusti.columnevaluation_just_texte) = Convert.DBNull
        End Sub
    End Class
End Class
