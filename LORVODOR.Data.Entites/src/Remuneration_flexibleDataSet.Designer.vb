Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Remuneration_flexibleDataSet
    Inherits DataSet

    Private tableremuneration_flexible As remuneration_flexibleDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Remuneration_flexibleDataSet"
        Me.Namespace = "http://tempuri.org/Remuneration_flexibleDataSet.xsd"
        Me.tableremuneration_flexible = New remuneration_flexibleDataTable
        MyBase.Tables.Add(Me.tableremuneration_flexible)
    End Sub

    Public ReadOnly Property remuneration_flexible() As remuneration_flexibleDataTable
        Get
            Return Me.tableremuneration_flexible
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class remuneration_flexibleDataTable
        Inherits TypedTableBase(Of remuneration_flexibleRow)

        Friend columnGroupe_avantage_id, columnSous_type_avntg_id, columnRemun_flex_id, columnRemun_desc, columnremun_nbr_period, columnrenum_type_period, columnremun_typeDonnees, columnremun_flex_num As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "remuneration_flexible"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function Newremuneration_flexibleRow() As remuneration_flexibleRow
            Return CType(Me.NewRow,remuneration_flexibleRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As remuneration_flexibleDataTable = CType(MyBase.Clone,remuneration_flexibleDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New remuneration_flexibleDataTable
        End Function

        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnRemun_flex_id = MyBase.Columns("Remun_flex_id")
            Me.columnRemun_desc = MyBase.Columns("Remun_desc")
            Me.columnremun_nbr_period = MyBase.Columns("remun_nbr_period")
            Me.columnrenum_type_period = MyBase.Columns("renum_type_period")
            Me.columnremun_typeDonnees = MyBase.Columns("remun_typeDonnees")
            Me.columnremun_flex_num = MyBase.Columns("remun_flex_num")
        End Sub

        Private Sub InitClass()
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnRemun_flex_id = MyBase.Columns.Add("Remun_flex_id", GetType(Integer))
            Me.columnRemun_desc = MyBase.Columns.Add("Remun_desc", GetType(String))
            Me.columnremun_nbr_period = MyBase.Columns.Add("remun_nbr_period", GetType(Integer))
            Me.columnrenum_type_period = MyBase.Columns.Add("renum_type_period", GetType(String))
            Me.columnremun_typeDonnees = MyBase.Columns.Add("remun_typeDonnees", GetType(Integer))
            Me.columnremun_flex_num = MyBase.Columns.Add("remun_flex_num", GetType(Integer))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnRemun_flex_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_id.AllowDBNull = false
            Me.columnRemun_flex_id.AutoIncrement = true
            Me.columnRemun_flex_id.AutoIncrementSeed = -1
            Me.columnRemun_flex_id.AutoIncrementStep = -1
            Me.columnRemun_flex_id.AllowDBNull = false
            Me.columnremun_nbr_period.AllowDBNull = false
            Me.columnrenum_type_period.AllowDBNull = false
            Me.columnremun_typeDonnees.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New remuneration_flexibleRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(remuneration_flexibleRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class remuneration_flexibleRow
        Inherits DataRow

        Private tableremuneration_flexible As remuneration_flexibleDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableremuneration_flexible = CType(Me.Table,remuneration_flexibleDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableremuneration_flexible.columnGroupe_avantage_id),Integer)
            End Get
            Set
                Me(Me.tableremuneration_flexible.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tableremuneration_flexible.columnSous_type_avntg_id),Integer)
            End Get
            Set
                Me(Me.tableremuneration_flexible.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property Remun_flex_id() As Integer
            Get
                Return CType(Me(Me.tableremuneration_flexible.columnRemun_flex_id),Integer)
            End Get
            Set
                Me(Me.tableremuneration_flexible.columnRemun_flex_id) = value
            End Set
        End Property

        Public Property Remun_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableremuneration_flexible.columnRemun_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Remun_desc' dans la table 'remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableremuneration_flexible.columnRemun_desc) = value
            End Set
        End Property

        Public Property remun_nbr_period() As Integer
            Get
                Return CType(Me(Me.tableremuneration_flexible.columnremun_nbr_period),Integer)
            End Get
            Set
                Me(Me.tableremuneration_flexible.columnremun_nbr_period) = value
            End Set
        End Property

        Public Property renum_type_period() As String
            Get
                Return CType(Me(Me.tableremuneration_flexible.columnrenum_type_period),String)
            End Get
            Set
                Me(Me.tableremuneration_flexible.columnrenum_type_period) = value
            End Set
        End Property

        Public Property remun_typeDonnees() As Integer
            Get
                Return CType(Me(Me.tableremuneration_flexible.columnremun_typeDonnees),Integer)
            End Get
            Set
                Me(Me.tableremuneration_flexible.columnremun_typeDonnees) = value
            End Set
        End Property

        Public Property remun_flex_num() As Integer
            Get
                Try
                    Return CType(Me(Me.tableremuneration_flexible.columnremun_flex_num),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'remun_flex_num' dans la table 'remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableremuneration_flexible.columnremun_flex_num) = value
            End Set
        End Property

        Public Function IsRemun_descNull() As Boolean
            Return Me.IsNull(Me.tableremuneration_flexible.columnRemun_desc)
        End Function

        Public Sub SetRemun_descNull()
            Me(Me.tableremuneration_flexible.columnRemun_desc) = Convert.DBNull
        End Sub
    End Class
End Class
