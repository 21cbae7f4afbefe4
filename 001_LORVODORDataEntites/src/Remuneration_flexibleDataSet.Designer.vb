Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Remuneration_flexibleDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableremuneration_flexible As remuneration_flexibleDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property remuneration_flexible() As remuneration_flexibleDataTable
        Get
            Return Me.tableremuneration_flexible
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Remuneration_flexibleDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Remuneration_flexibleDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableremuneration_flexible = New remuneration_flexibleDataTable
        MyBase.Tables.Add(Me.tableremuneration_flexible)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class remuneration_flexibleDataTable
        Inherits Global.System.Data.TypedTableBase(Of remuneration_flexibleRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columnRemun_flex_id As Global.System.Data.DataColumn
        
        Private columnRemun_desc As Global.System.Data.DataColumn
        
        Private columnremun_nbr_period As Global.System.Data.DataColumn
        
        Private columnrenum_type_period As Global.System.Data.DataColumn
        
        Private columnremun_typeDonnees As Global.System.Data.DataColumn
        
        Private columnremun_flex_num As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "remuneration_flexible"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property Sous_type_avntg_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_id
            End Get
        End Property
        
        Public ReadOnly Property Remun_flex_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemun_flex_id
            End Get
        End Property
        
        Public ReadOnly Property Remun_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemun_desc
            End Get
        End Property
        
        Public ReadOnly Property remun_nbr_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremun_nbr_period
            End Get
        End Property
        
        Public ReadOnly Property renum_type_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrenum_type_period
            End Get
        End Property
        
        Public ReadOnly Property remun_typeDonneesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremun_typeDonnees
            End Get
        End Property
        
        Public ReadOnly Property remun_flex_numColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremun_flex_num
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As remuneration_flexibleDataTable = CType(MyBase.Clone,remuneration_flexibleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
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
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columnRemun_flex_id = New Global.System.Data.DataColumn("Remun_flex_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemun_flex_id)
            Me.columnRemun_desc = New Global.System.Data.DataColumn("Remun_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemun_desc)
            Me.columnremun_nbr_period = New Global.System.Data.DataColumn("remun_nbr_period", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremun_nbr_period)
            Me.columnrenum_type_period = New Global.System.Data.DataColumn("renum_type_period", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrenum_type_period)
            Me.columnremun_typeDonnees = New Global.System.Data.DataColumn("remun_typeDonnees", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremun_typeDonnees)
            Me.columnremun_flex_num = New Global.System.Data.DataColumn("remun_flex_num", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremun_flex_num)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnRemun_flex_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_id.AllowDBNull = false
            Me.columnRemun_flex_id.AutoIncrement = true
            Me.columnRemun_flex_id.AutoIncrementSeed = -1
            Me.columnRemun_flex_id.AutoIncrementStep = -1
            Me.columnRemun_flex_id.AllowDBNull = false
            Me.columnRemun_flex_id.Unique = true
            Me.columnremun_nbr_period.AllowDBNull = false
            Me.columnrenum_type_period.AllowDBNull = false
            Me.columnremun_typeDonnees.AllowDBNull = false
        End Sub
        
        Public Function Newremuneration_flexibleRow() As remuneration_flexibleRow
            Return CType(Me.NewRow,remuneration_flexibleRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New remuneration_flexibleRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(remuneration_flexibleRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class remuneration_flexibleRow
        Inherits Global.System.Data.DataRow
        
        Private tableremuneration_flexible As remuneration_flexibleDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableremuneration_flexible = CType(Me.Table,remuneration_flexibleDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tableremuneration_flexible.Groupe_avantage_idColumn),Integer)
            End Get
            Set
                Me(Me.tableremuneration_flexible.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tableremuneration_flexible.Sous_type_avntg_idColumn),Integer)
            End Get
            Set
                Me(Me.tableremuneration_flexible.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property Remun_flex_id() As Integer
            Get
                Return CType(Me(Me.tableremuneration_flexible.Remun_flex_idColumn),Integer)
            End Get
            Set
                Me(Me.tableremuneration_flexible.Remun_flex_idColumn) = value
            End Set
        End Property
        
        Public Property Remun_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableremuneration_flexible.Remun_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Remun_desc' dans la table 'remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableremuneration_flexible.Remun_descColumn) = value
            End Set
        End Property
        
        Public Property remun_nbr_period() As Integer
            Get
                Return CType(Me(Me.tableremuneration_flexible.remun_nbr_periodColumn),Integer)
            End Get
            Set
                Me(Me.tableremuneration_flexible.remun_nbr_periodColumn) = value
            End Set
        End Property
        
        Public Property renum_type_period() As String
            Get
                Return CType(Me(Me.tableremuneration_flexible.renum_type_periodColumn),String)
            End Get
            Set
                Me(Me.tableremuneration_flexible.renum_type_periodColumn) = value
            End Set
        End Property
        
        Public Property remun_typeDonnees() As Integer
            Get
                Return CType(Me(Me.tableremuneration_flexible.remun_typeDonneesColumn),Integer)
            End Get
            Set
                Me(Me.tableremuneration_flexible.remun_typeDonneesColumn) = value
            End Set
        End Property
        
        Public Property remun_flex_num() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableremuneration_flexible.remun_flex_numColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'remun_flex_num' dans la table 'remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableremuneration_flexible.remun_flex_numColumn) = value
            End Set
        End Property
        
        Public Function IsRemun_descNull() As Boolean
            Return Me.IsNull(Me.tableremuneration_flexible.Remun_descColumn)
        End Function
        
        Public Sub SetRemun_descNull()
            Me(Me.tableremuneration_flexible.Remun_descColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
