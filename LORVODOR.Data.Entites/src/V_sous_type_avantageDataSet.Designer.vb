Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_sous_type_avantageDataSet
    Inherits DataSet

    Private tableV_sous_type_avantage As V_sous_type_avantageDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_sous_type_avantageDataSet"
        Me.Namespace = "http://tempuri.org/V_sous_type_avantageDataSet.xsd"
        Me.tableV_sous_type_avantage = New V_sous_type_avantageDataTable
        MyBase.Tables.Add(Me.tableV_sous_type_avantage)
    End Sub

    Public ReadOnly Property V_sous_type_avantage() As V_sous_type_avantageDataTable
        Get
            Return Me.tableV_sous_type_avantage
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_sous_type_avantageDataTable
        Inherits TypedTableBase(Of V_sous_type_avantageRow)

        Friend columnSous_type_avntg_id, columnType_avantage_id, columnSous_type_avntg_desc, columnType_avntg_type_donne, columnType_avantage_desc, columnType_renum As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_sous_type_avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewV_sous_type_avantageRow() As V_sous_type_avantageRow
            Return CType(Me.NewRow,V_sous_type_avantageRow)
        End Function

        Public Sub AddV_sous_type_avantageRow(ByVal row As V_sous_type_avantageRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_sous_type_avantageDataTable = CType(MyBase.Clone,V_sous_type_avantageDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnType_avantage_id = MyBase.Columns.Add("Type_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_desc = MyBase.Columns.Add("Sous_type_avntg_desc", GetType(String))
            Me.columnType_avntg_type_donne = MyBase.Columns.Add("Type_avntg_type_donne", GetType(Integer))
            Me.columnType_avantage_desc = MyBase.Columns.Add("Type_avantage_desc", GetType(String))
            Me.columnType_renum = MyBase.Columns.Add("Type_renum", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_sous_type_avantageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_sous_type_avantageRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_sous_type_avantageRow
        Inherits DataRow

        Private tableV_sous_type_avantage As V_sous_type_avantageDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_sous_type_avantage = CType(Me.Table,V_sous_type_avantageDataTable)
        End Sub

        Public Property Sous_type_avntg_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_sous_type_avantage.columnSous_type_avntg_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property Type_avantage_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_sous_type_avantage.columnType_avantage_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Type_avantage_id' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.columnType_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_sous_type_avantage.columnSous_type_avntg_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_desc' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.columnSous_type_avntg_desc) = value
            End Set
        End Property

        Public Property Type_avntg_type_donne() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_sous_type_avantage.columnType_avntg_type_donne),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Type_avntg_type_donne' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.columnType_avntg_type_donne) = value
            End Set
        End Property

        Public Property Type_avantage_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_sous_type_avantage.columnType_avantage_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Type_avantage_desc' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.columnType_avantage_desc) = value
            End Set
        End Property

        Public Property Type_renum() As String
            Get
                Try
                    Return CType(Me(Me.tableV_sous_type_avantage.columnType_renum),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Type_renum' dans la table 'V_sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_sous_type_avantage.columnType_renum) = value
            End Set
        End Property
    End Class
End Class
