Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_sous_type_avantageDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_sous_type_avantage As V_sous_type_avantageDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_sous_type_avantage() As V_sous_type_avantageDataTable
        Get
            Return Me.tableV_sous_type_avantage
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_sous_type_avantageDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_sous_type_avantageDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_sous_type_avantage = New V_sous_type_avantageDataTable
        MyBase.Tables.Add(Me.tableV_sous_type_avantage)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_sous_type_avantageDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_sous_type_avantageRow)
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columnType_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_desc As Global.System.Data.DataColumn
        
        Private columnType_avntg_type_donne As Global.System.Data.DataColumn
        
        Private columnType_avantage_desc As Global.System.Data.DataColumn
        
        Private columnType_renum As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_sous_type_avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Sous_type_avntg_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_id
            End Get
        End Property
        
        Public ReadOnly Property Type_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property Sous_type_avntg_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_desc
            End Get
        End Property
        
        Public ReadOnly Property Type_avntg_type_donneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_avntg_type_donne
            End Get
        End Property
        
        Public ReadOnly Property Type_avantage_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_avantage_desc
            End Get
        End Property
        
        Public ReadOnly Property Type_renumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_renum
            End Get
        End Property
        
        Public Overloads Sub AddV_sous_type_avantageRow(ByVal row As V_sous_type_avantageRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_sous_type_avantageDataTable = CType(MyBase.Clone,V_sous_type_avantageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_sous_type_avantageDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnType_avantage_id = MyBase.Columns("Type_avantage_id")
            Me.columnSous_type_avntg_desc = MyBase.Columns("Sous_type_avntg_desc")
            Me.columnType_avntg_type_donne = MyBase.Columns("Type_avntg_type_donne")
            Me.columnType_avantage_desc = MyBase.Columns("Type_avantage_desc")
            Me.columnType_renum = MyBase.Columns("Type_renum")
        End Sub
        
        Private Sub InitClass()
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columnType_avantage_id = New Global.System.Data.DataColumn("Type_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_avantage_id)
            Me.columnSous_type_avntg_desc = New Global.System.Data.DataColumn("Sous_type_avntg_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_desc)
            Me.columnType_avntg_type_donne = New Global.System.Data.DataColumn("Type_avntg_type_donne", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_avntg_type_donne)
            Me.columnType_avantage_desc = New Global.System.Data.DataColumn("Type_avantage_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_avantage_desc)
            Me.columnType_renum = New Global.System.Data.DataColumn("Type_renum", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_renum)
        End Sub
        
        Public Function NewV_sous_type_avantageRow() As V_sous_type_avantageRow
            Return CType(Me.NewRow,V_sous_type_avantageRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_sous_type_avantageRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_sous_type_avantageRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_sous_type_avantageRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_sous_type_avantage As V_sous_type_avantageDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_sous_type_avantage = CType(Me.Table,V_sous_type_avantageDataTable)
        End Sub
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_sous_type_avantage.Sous_type_avntg_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property Type_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_sous_type_avantage.Type_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Type_avantage_id' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.Type_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_sous_type_avantage.Sous_type_avntg_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_desc' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.Sous_type_avntg_descColumn) = value
            End Set
        End Property
        
        Public Property Type_avntg_type_donne() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_sous_type_avantage.Type_avntg_type_donneColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Type_avntg_type_donne' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.Type_avntg_type_donneColumn) = value
            End Set
        End Property
        
        Public Property Type_avantage_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_sous_type_avantage.Type_avantage_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Type_avantage_desc' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.Type_avantage_descColumn) = value
            End Set
        End Property
        
        Public Property Type_renum() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_sous_type_avantage.Type_renumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Type_renum' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.Type_renumColumn) = value
            End Set
        End Property
    End Class
End Class
