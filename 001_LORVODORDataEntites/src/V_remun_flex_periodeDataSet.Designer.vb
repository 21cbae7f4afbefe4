Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_remun_flex_periodeDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_remun_flex_periode As V_remun_flex_periodeDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_remun_flex_periode() As V_remun_flex_periodeDataTable
        Get
            Return Me.tableV_remun_flex_periode
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_remun_flex_periodeDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_remun_flex_periodeDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_remun_flex_periode = New V_remun_flex_periodeDataTable
        MyBase.Tables.Add(Me.tableV_remun_flex_periode)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_remun_flex_periodeDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_remun_flex_periodeRow)
        
        Private columnRemun_flex_id As Global.System.Data.DataColumn
        
        Private columnRemun_flex_periode_int As Global.System.Data.DataColumn
        
        Private columnremun_mnt_period As Global.System.Data.DataColumn
        
        Private columnremun_num_period As Global.System.Data.DataColumn
        
        Private columnrenum_type_period As Global.System.Data.DataColumn
        
        Private columnremun_nbr_period As Global.System.Data.DataColumn
        
        Private columnremun_typeDonnees As Global.System.Data.DataColumn
        
        Private columnRemun_desc As Global.System.Data.DataColumn
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columntype_period_desc As Global.System.Data.DataColumn
        
        Private columnRemun_flex_periode_desc As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_desc As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_remun_flex_periode"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Remun_flex_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemun_flex_id
            End Get
        End Property
        
        Public ReadOnly Property Remun_flex_periode_intColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemun_flex_periode_int
            End Get
        End Property
        
        Public ReadOnly Property remun_mnt_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremun_mnt_period
            End Get
        End Property
        
        Public ReadOnly Property remun_num_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremun_num_period
            End Get
        End Property
        
        Public ReadOnly Property renum_type_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrenum_type_period
            End Get
        End Property
        
        Public ReadOnly Property remun_nbr_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremun_nbr_period
            End Get
        End Property
        
        Public ReadOnly Property remun_typeDonneesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremun_typeDonnees
            End Get
        End Property
        
        Public ReadOnly Property Remun_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemun_desc
            End Get
        End Property
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property type_period_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntype_period_desc
            End Get
        End Property
        
        Public ReadOnly Property Remun_flex_periode_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRemun_flex_periode_desc
            End Get
        End Property
        
        Public ReadOnly Property Sous_type_avntg_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_id
            End Get
        End Property
        
        Public ReadOnly Property Sous_type_avntg_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_desc
            End Get
        End Property
        
        Public Overloads Sub AddV_remun_flex_periodeRow(ByVal row As V_remun_flex_periodeRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_remun_flex_periodeDataTable = CType(MyBase.Clone,V_remun_flex_periodeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_remun_flex_periodeDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnRemun_flex_id = MyBase.Columns("Remun_flex_id")
            Me.columnRemun_flex_periode_int = MyBase.Columns("Remun_flex_periode_int")
            Me.columnremun_mnt_period = MyBase.Columns("remun_mnt_period")
            Me.columnremun_num_period = MyBase.Columns("remun_num_period")
            Me.columnrenum_type_period = MyBase.Columns("renum_type_period")
            Me.columnremun_nbr_period = MyBase.Columns("remun_nbr_period")
            Me.columnremun_typeDonnees = MyBase.Columns("remun_typeDonnees")
            Me.columnRemun_desc = MyBase.Columns("Remun_desc")
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columntype_period_desc = MyBase.Columns("type_period_desc")
            Me.columnRemun_flex_periode_desc = MyBase.Columns("Remun_flex_periode_desc")
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnSous_type_avntg_desc = MyBase.Columns("Sous_type_avntg_desc")
        End Sub
        
        Private Sub InitClass()
            Me.columnRemun_flex_id = New Global.System.Data.DataColumn("Remun_flex_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemun_flex_id)
            Me.columnRemun_flex_periode_int = New Global.System.Data.DataColumn("Remun_flex_periode_int", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemun_flex_periode_int)
            Me.columnremun_mnt_period = New Global.System.Data.DataColumn("remun_mnt_period", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremun_mnt_period)
            Me.columnremun_num_period = New Global.System.Data.DataColumn("remun_num_period", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremun_num_period)
            Me.columnrenum_type_period = New Global.System.Data.DataColumn("renum_type_period", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrenum_type_period)
            Me.columnremun_nbr_period = New Global.System.Data.DataColumn("remun_nbr_period", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremun_nbr_period)
            Me.columnremun_typeDonnees = New Global.System.Data.DataColumn("remun_typeDonnees", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremun_typeDonnees)
            Me.columnRemun_desc = New Global.System.Data.DataColumn("Remun_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemun_desc)
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columntype_period_desc = New Global.System.Data.DataColumn("type_period_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntype_period_desc)
            Me.columnRemun_flex_periode_desc = New Global.System.Data.DataColumn("Remun_flex_periode_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemun_flex_periode_desc)
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columnSous_type_avntg_desc = New Global.System.Data.DataColumn("Sous_type_avntg_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_desc)
        End Sub
        
        Public Function NewV_remun_flex_periodeRow() As V_remun_flex_periodeRow
            Return CType(Me.NewRow,V_remun_flex_periodeRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_remun_flex_periodeRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_remun_flex_periodeRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_remun_flex_periodeRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_remun_flex_periode As V_remun_flex_periodeDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_remun_flex_periode = CType(Me.Table,V_remun_flex_periodeDataTable)
        End Sub
        
        Public Property Remun_flex_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.Remun_flex_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Remun_flex_id' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.Remun_flex_idColumn) = value
            End Set
        End Property
        
        Public Property Remun_flex_periode_int() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.Remun_flex_periode_intColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Remun_flex_periode_int' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.Remun_flex_periode_intColumn) = value
            End Set
        End Property
        
        Public Property remun_mnt_period() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.remun_mnt_periodColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'remun_mnt_period' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.remun_mnt_periodColumn) = value
            End Set
        End Property
        
        Public Property remun_num_period() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.remun_num_periodColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'remun_num_period' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.remun_num_periodColumn) = value
            End Set
        End Property
        
        Public Property renum_type_period() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.renum_type_periodColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'renum_type_period' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.renum_type_periodColumn) = value
            End Set
        End Property
        
        Public Property remun_nbr_period() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.remun_nbr_periodColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'remun_nbr_period' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.remun_nbr_periodColumn) = value
            End Set
        End Property
        
        Public Property remun_typeDonnees() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.remun_typeDonneesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'remun_typeDonnees' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.remun_typeDonneesColumn) = value
            End Set
        End Property
        
        Public Property Remun_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.Remun_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Remun_desc' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.Remun_descColumn) = value
            End Set
        End Property
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.Groupe_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property type_period_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.type_period_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'type_period_desc' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.type_period_descColumn) = value
            End Set
        End Property
        
        Public Property Remun_flex_periode_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.Remun_flex_periode_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Remun_flex_periode_desc' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.Remun_flex_periode_descColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.Sous_type_avntg_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_remun_flex_periode.Sous_type_avntg_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_desc' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.Sous_type_avntg_descColumn) = value
            End Set
        End Property
        
        Public Function IsRemun_descNull() As Boolean
            Return Me.IsNull(Me.tableV_remun_flex_periode.Remun_descColumn)
        End Function
        
        Public Sub SetRemun_descNull()
            Me(Me.tableV_remun_flex_periode.Remun_descColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
