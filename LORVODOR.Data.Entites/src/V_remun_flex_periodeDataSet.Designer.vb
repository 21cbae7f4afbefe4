Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_remun_flex_periodeDataSet
    Inherits DataSet

    Private tableV_remun_flex_periode As V_remun_flex_periodeDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_remun_flex_periodeDataSet"
        Me.Namespace = "http://tempuri.org/V_remun_flex_periodeDataSet.xsd"
        Me.tableV_remun_flex_periode = New V_remun_flex_periodeDataTable
        MyBase.Tables.Add(Me.tableV_remun_flex_periode)
    End Sub

    Public ReadOnly Property V_remun_flex_periode() As V_remun_flex_periodeDataTable
        Get
            Return Me.tableV_remun_flex_periode
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_remun_flex_periodeDataTable
        Inherits TypedTableBase(Of V_remun_flex_periodeRow)

        Friend columnRemun_flex_id, columnRemun_flex_periode_int, columnremun_mnt_period, columnremun_num_period, columnrenum_type_period, columnremun_nbr_period, columnremun_typeDonnees, columnRemun_desc, columnGroupe_avantage_id, columntype_period_desc, columnRemun_flex_periode_desc, columnSous_type_avntg_id, columnSous_type_avntg_desc As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_remun_flex_periode"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewV_remun_flex_periodeRow() As V_remun_flex_periodeRow
            Return CType(Me.NewRow,V_remun_flex_periodeRow)
        End Function

        Public Sub AddV_remun_flex_periodeRow(ByVal row As V_remun_flex_periodeRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_remun_flex_periodeDataTable = CType(MyBase.Clone,V_remun_flex_periodeDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnRemun_flex_id = MyBase.Columns.Add("Remun_flex_id", GetType(Integer))
            Me.columnRemun_flex_periode_int = MyBase.Columns.Add("Remun_flex_periode_int", GetType(Integer))
            Me.columnremun_mnt_period = MyBase.Columns.Add("remun_mnt_period", GetType(Decimal))
            Me.columnremun_num_period = MyBase.Columns.Add("remun_num_period", GetType(Integer))
            Me.columnrenum_type_period = MyBase.Columns.Add("renum_type_period", GetType(String))
            Me.columnremun_nbr_period = MyBase.Columns.Add("remun_nbr_period", GetType(Integer))
            Me.columnremun_typeDonnees = MyBase.Columns.Add("remun_typeDonnees", GetType(Integer))
            Me.columnRemun_desc = MyBase.Columns.Add("Remun_desc", GetType(String))
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columntype_period_desc = MyBase.Columns.Add("type_period_desc", GetType(String))
            Me.columnRemun_flex_periode_desc = MyBase.Columns.Add("Remun_flex_periode_desc", GetType(String))
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnSous_type_avntg_desc = MyBase.Columns.Add("Sous_type_avntg_desc", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_remun_flex_periodeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_remun_flex_periodeRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_remun_flex_periodeRow
        Inherits DataRow

        Private tableV_remun_flex_periode As V_remun_flex_periodeDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_remun_flex_periode = CType(Me.Table,V_remun_flex_periodeDataTable)
        End Sub

        Public Property Remun_flex_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnRemun_flex_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Remun_flex_id' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnRemun_flex_id) = value
            End Set
        End Property

        Public Property Remun_flex_periode_int() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnRemun_flex_periode_int),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Remun_flex_periode_int' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnRemun_flex_periode_int) = value
            End Set
        End Property

        Public Property remun_mnt_period() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnremun_mnt_period),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'remun_mnt_period' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnremun_mnt_period) = value
            End Set
        End Property

        Public Property remun_num_period() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnremun_num_period),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'remun_num_period' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnremun_num_period) = value
            End Set
        End Property

        Public Property renum_type_period() As String
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnrenum_type_period),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'renum_type_period' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnrenum_type_period) = value
            End Set
        End Property

        Public Property remun_nbr_period() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnremun_nbr_period),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'remun_nbr_period' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnremun_nbr_period) = value
            End Set
        End Property

        Public Property remun_typeDonnees() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnremun_typeDonnees),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'remun_typeDonnees' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnremun_typeDonnees) = value
            End Set
        End Property

        Public Property Remun_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnRemun_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Remun_desc' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnRemun_desc) = value
            End Set
        End Property

        Public Property Groupe_avantage_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnGroupe_avantage_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property type_period_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columntype_period_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'type_period_desc' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columntype_period_desc) = value
            End Set
        End Property

        Public Property Remun_flex_periode_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnRemun_flex_periode_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Remun_flex_periode_desc' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnRemun_flex_periode_desc) = value
            End Set
        End Property

        Public Property Sous_type_avntg_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnSous_type_avntg_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_remun_flex_periode.columnSous_type_avntg_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_desc' dans la table 'V_remun_flex_periode' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remun_flex_periode.columnSous_type_avntg_desc) = value
            End Set
        End Property

        Public Function IsRemun_descNull() As Boolean
            Return Me.IsNull(Me.tableV_remun_flex_periode.columnRemun_desc)
        End Function

        Public Sub SetRemun_descNull()
            Me(Me.tableV_remun_flex_periode.columnRemun_desc) = Convert.DBNull
        End Sub
    End Class
End Class
