Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_periode_hrs_norm_renumDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_periode_hrs_norm_renum As V_periode_hrs_norm_renumDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_periode_hrs_norm_renum() As V_periode_hrs_norm_renumDataTable
        Get
            Return Me.tableV_periode_hrs_norm_renum
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_periode_hrs_norm_renumDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_periode_hrs_norm_renumDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_periode_hrs_norm_renum = New V_periode_hrs_norm_renumDataTable
        MyBase.Tables.Add(Me.tableV_periode_hrs_norm_renum)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_periode_hrs_norm_renumDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_periode_hrs_norm_renumRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnHrs_norm_id As Global.System.Data.DataColumn
        
        Private columnHrs_norm_desc As Global.System.Data.DataColumn
        
        Private columnnombr_hrs_jour As Global.System.Data.DataColumn
        
        Private columnnombr_jrs_semaine As Global.System.Data.DataColumn
        
        Private columnnombr_sem_an As Global.System.Data.DataColumn
        
        Private columnNombr_hrs_an As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_periode_hrs_norm_renum"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property Hrs_norm_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHrs_norm_id
            End Get
        End Property
        
        Public ReadOnly Property Hrs_norm_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHrs_norm_desc
            End Get
        End Property
        
        Public ReadOnly Property nombr_hrs_jourColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombr_hrs_jour
            End Get
        End Property
        
        Public ReadOnly Property nombr_jrs_semaineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombr_jrs_semaine
            End Get
        End Property
        
        Public ReadOnly Property nombr_sem_anColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnnombr_sem_an
            End Get
        End Property
        
        Public ReadOnly Property Nombr_hrs_anColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNombr_hrs_an
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_periode_hrs_norm_renumDataTable = CType(MyBase.Clone,V_periode_hrs_norm_renumDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_periode_hrs_norm_renumDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnHrs_norm_id = MyBase.Columns("Hrs_norm_id")
            Me.columnHrs_norm_desc = MyBase.Columns("Hrs_norm_desc")
            Me.columnnombr_hrs_jour = MyBase.Columns("nombr_hrs_jour")
            Me.columnnombr_jrs_semaine = MyBase.Columns("nombr_jrs_semaine")
            Me.columnnombr_sem_an = MyBase.Columns("nombr_sem_an")
            Me.columnNombr_hrs_an = MyBase.Columns("Nombr_hrs_an")
        End Sub
        
        Private Sub InitClass()
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnHrs_norm_id = New Global.System.Data.DataColumn("Hrs_norm_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHrs_norm_id)
            Me.columnHrs_norm_desc = New Global.System.Data.DataColumn("Hrs_norm_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHrs_norm_desc)
            Me.columnnombr_hrs_jour = New Global.System.Data.DataColumn("nombr_hrs_jour", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombr_hrs_jour)
            Me.columnnombr_jrs_semaine = New Global.System.Data.DataColumn("nombr_jrs_semaine", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombr_jrs_semaine)
            Me.columnnombr_sem_an = New Global.System.Data.DataColumn("nombr_sem_an", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnnombr_sem_an)
            Me.columnNombr_hrs_an = New Global.System.Data.DataColumn("Nombr_hrs_an", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNombr_hrs_an)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_periode_hrs_norm_renumRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_periode_hrs_norm_renumRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_periode_hrs_norm_renumRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_periode_hrs_norm_renum As V_periode_hrs_norm_renumDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_periode_hrs_norm_renum = CType(Me.Table,V_periode_hrs_norm_renumDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.Groupe_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Hrs_norm_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.Hrs_norm_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Hrs_norm_id' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.Hrs_norm_idColumn) = value
            End Set
        End Property
        
        Public Property Hrs_norm_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.Hrs_norm_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Hrs_norm_desc' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.Hrs_norm_descColumn) = value
            End Set
        End Property
        
        Public Property nombr_hrs_jour() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.nombr_hrs_jourColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'nombr_hrs_jour' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.nombr_hrs_jourColumn) = value
            End Set
        End Property
        
        Public Property nombr_jrs_semaine() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.nombr_jrs_semaineColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'nombr_jrs_semaine' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.nombr_jrs_semaineColumn) = value
            End Set
        End Property
        
        Public Property nombr_sem_an() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.nombr_sem_anColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'nombr_sem_an' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.nombr_sem_anColumn) = value
            End Set
        End Property
        
        Public Property Nombr_hrs_an() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.Nombr_hrs_anColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Nombr_hrs_an' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.Nombr_hrs_anColumn) = value
            End Set
        End Property
    End Class
End Class
