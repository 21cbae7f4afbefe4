Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Categorie_Emploi_AvantageDataSet
    Inherits DataSet

    Private tableCategorie_Emploi_Avantage As Categorie_Emploi_AvantageDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Categorie_Emploi_AvantageDataSet"
        Me.Namespace = "http://tempuri.org/Categorie_Emploi_AvantageDataSet.xsd"
        Me.tableCategorie_Emploi_Avantage = New Categorie_Emploi_AvantageDataTable
        MyBase.Tables.Add(Me.tableCategorie_Emploi_Avantage)
    End Sub

    Public ReadOnly Property Categorie_Emploi_Avantage() As Categorie_Emploi_AvantageDataTable
        Get
            Return Me.tableCategorie_Emploi_Avantage
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Categorie_Emploi_AvantageDataTable
        Inherits TypedTableBase(Of Categorie_Emploi_AvantageRow)

        Friend columncateg_empl_ID, columnSous_type_avntg_id, columnCategorie_Emploi_AvantageTypeDonnee, columnCategorie_Emploi_AvantageValeur, columnCategorie_Emploi_avantageDesc, columnCategorie_Emploi_AvantageJustification As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Categorie_Emploi_Avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As Categorie_Emploi_AvantageDataTable = CType(MyBase.Clone,Categorie_Emploi_AvantageDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New Categorie_Emploi_AvantageDataTable
        End Function

        Friend Sub InitVars()
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnCategorie_Emploi_AvantageTypeDonnee = MyBase.Columns("Categorie_Emploi_AvantageTypeDonnee")
            Me.columnCategorie_Emploi_AvantageValeur = MyBase.Columns("Categorie_Emploi_AvantageValeur")
            Me.columnCategorie_Emploi_avantageDesc = MyBase.Columns("Categorie_Emploi_avantageDesc")
            Me.columnCategorie_Emploi_AvantageJustification = MyBase.Columns("Categorie_Emploi_AvantageJustification")
        End Sub

        Private Sub InitClass()
            Me.columncateg_empl_ID = MyBase.Columns.Add("categ_empl_ID", GetType(Integer))
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnCategorie_Emploi_AvantageTypeDonnee = MyBase.Columns.Add("Categorie_Emploi_AvantageTypeDonnee", GetType(Integer))
            Me.columnCategorie_Emploi_AvantageValeur = MyBase.Columns.Add("Categorie_Emploi_AvantageValeur", GetType(Decimal))
            Me.columnCategorie_Emploi_avantageDesc = MyBase.Columns.Add("Categorie_Emploi_avantageDesc", GetType(String))
            Me.columnCategorie_Emploi_AvantageJustification = MyBase.Columns.Add("Categorie_Emploi_AvantageJustification", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnSous_type_avntg_id, Me.columncateg_empl_ID}, true))
            Me.columncateg_empl_ID.AllowDBNull = false
            Me.columnSous_type_avntg_id.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Categorie_Emploi_AvantageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Categorie_Emploi_AvantageRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Categorie_Emploi_AvantageRow
        Inherits DataRow

        Private tableCategorie_Emploi_Avantage As Categorie_Emploi_AvantageDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableCategorie_Emploi_Avantage = CType(Me.Table,Categorie_Emploi_AvantageDataTable)
        End Sub

        Public Property categ_empl_ID() As Integer
            Get
                Return CType(Me(Me.tableCategorie_Emploi_Avantage.columncateg_empl_ID),Integer)
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.columncateg_empl_ID) = value
            End Set
        End Property

        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tableCategorie_Emploi_Avantage.columnSous_type_avntg_id),Integer)
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property Categorie_Emploi_AvantageTypeDonnee() As Integer
            Get
                Try
                    Return CType(Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageTypeDonnee),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Categorie_Emploi_AvantageTypeDonnee' dans la table 'Categorie_Emploi_Avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageTypeDonnee) = value
            End Set
        End Property

        Public Property Categorie_Emploi_AvantageValeur() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageValeur),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Categorie_Emploi_AvantageValeur' dans la table 'Categorie_Emploi_Avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageValeur) = value
            End Set
        End Property

        Public Property Categorie_Emploi_avantageDesc() As String
            Get
                Try
                    Return CType(Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_avantageDesc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Categorie_Emploi_avantageDesc' dans la table 'Categorie_Emploi_Avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_avantageDesc) = value
            End Set
        End Property

        Public Property Categorie_Emploi_AvantageJustification() As String
            Get
                Try
                    Return CType(Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageJustification),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Categorie_Emploi_AvantageJustification' dans la table 'Categorie_Emploi_Avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageJustification) = value
            End Set
        End Property

        Public Function IsCategorie_Emploi_AvantageTypeDonneeNull() As Boolean
            Return Me.IsNull(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageTypeDonnee)
        End Function

        Public Sub SetCategorie_Emploi_AvantageTypeDonneeNull()
            Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageTypeDonnee) = Convert.DBNull
        End Sub

        Public Function IsCategorie_Emploi_AvantageValeurNull() As Boolean
            Return Me.IsNull(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageValeur)
        End Function

        Public Sub SetCategorie_Emploi_AvantageValeurNull()
            Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageValeur) = Convert.DBNull
        End Sub

        Public Function IsCategorie_Emploi_avantageDescNull() As Boolean
            Return Me.IsNull(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_avantageDesc)
        End Function

        Public Sub SetCategorie_Emploi_avantageDescNull()
            Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_avantageDesc) = Convert.DBNull
        End Sub

        Public Function IsCategorie_Emploi_AvantageJustificationNull() As Boolean
            Return Me.IsNull(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageJustification)
        End Function

        Public Sub SetCategorie_Emploi_AvantageJustificationNull()
            Me(Me.tableCategorie_Emploi_Avantage.columnCategorie_Emploi_AvantageJustification) = Convert.DBNull
        End Sub
    End Class
End Class
