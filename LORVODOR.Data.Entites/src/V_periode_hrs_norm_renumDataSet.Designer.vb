Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_periode_hrs_norm_renumDataSet
    Inherits DataSet

    Private tableV_periode_hrs_norm_renum As V_periode_hrs_norm_renumDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_periode_hrs_norm_renumDataSet"
        Me.Namespace = "http://tempuri.org/V_periode_hrs_norm_renumDataSet.xsd"
        Me.tableV_periode_hrs_norm_renum = New V_periode_hrs_norm_renumDataTable
        MyBase.Tables.Add(Me.tableV_periode_hrs_norm_renum)
    End Sub

    Public ReadOnly Property V_periode_hrs_norm_renum() As V_periode_hrs_norm_renumDataTable
        Get
            Return Me.tableV_periode_hrs_norm_renum
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_periode_hrs_norm_renumDataTable
        Inherits TypedTableBase(Of V_periode_hrs_norm_renumRow)

        Friend columnGroupe_avantage_id, columnHrs_norm_id, columnHrs_norm_desc, columnnombr_hrs_jour, columnnombr_jrs_semaine, columnnombr_sem_an, columnNombr_hrs_an As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_periode_hrs_norm_renum"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_periode_hrs_norm_renumDataTable = CType(MyBase.Clone,V_periode_hrs_norm_renumDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnHrs_norm_id = MyBase.Columns.Add("Hrs_norm_id", GetType(Integer))
            Me.columnHrs_norm_desc = MyBase.Columns.Add("Hrs_norm_desc", GetType(String))
            Me.columnnombr_hrs_jour = MyBase.Columns.Add("nombr_hrs_jour", GetType(Decimal))
            Me.columnnombr_jrs_semaine = MyBase.Columns.Add("nombr_jrs_semaine", GetType(Decimal))
            Me.columnnombr_sem_an = MyBase.Columns.Add("nombr_sem_an", GetType(Decimal))
            Me.columnNombr_hrs_an = MyBase.Columns.Add("Nombr_hrs_an", GetType(Decimal))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_periode_hrs_norm_renumRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_periode_hrs_norm_renumRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_periode_hrs_norm_renumRow
        Inherits DataRow

        Private tableV_periode_hrs_norm_renum As V_periode_hrs_norm_renumDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_periode_hrs_norm_renum = CType(Me.Table,V_periode_hrs_norm_renumDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.columnGroupe_avantage_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property Hrs_norm_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.columnHrs_norm_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Hrs_norm_id' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.columnHrs_norm_id) = value
            End Set
        End Property

        Public Property Hrs_norm_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.columnHrs_norm_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Hrs_norm_desc' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.columnHrs_norm_desc) = value
            End Set
        End Property

        Public Property nombr_hrs_jour() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.columnnombr_hrs_jour),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'nombr_hrs_jour' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.columnnombr_hrs_jour) = value
            End Set
        End Property

        Public Property nombr_jrs_semaine() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.columnnombr_jrs_semaine),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'nombr_jrs_semaine' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.columnnombr_jrs_semaine) = value
            End Set
        End Property

        Public Property nombr_sem_an() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.columnnombr_sem_an),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'nombr_sem_an' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.columnnombr_sem_an) = value
            End Set
        End Property

        Public Property Nombr_hrs_an() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_periode_hrs_norm_renum.columnNombr_hrs_an),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Nombr_hrs_an' dans la table 'V_periode_hrs_norm_renum' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_periode_hrs_norm_renum.columnNombr_hrs_an) = value
            End Set
        End Property
    End Class
End Class
