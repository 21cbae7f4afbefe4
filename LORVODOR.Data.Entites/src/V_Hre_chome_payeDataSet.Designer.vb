Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_Hre_chome_payeDataSet
    Inherits DataSet

    Private tableV_Hre_chome_paye As V_Hre_chome_payeDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_Hre_chome_payeDataSet"
        Me.Namespace = "http://tempuri.org/V_Hre_chome_payeDataSet.xsd"
        Me.tableV_Hre_chome_paye = New V_Hre_chome_payeDataTable
        MyBase.Tables.Add(Me.tableV_Hre_chome_paye)
    End Sub

    Public ReadOnly Property V_Hre_chome_paye() As V_Hre_chome_payeDataTable
        Get
            Return Me.tableV_Hre_chome_paye
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_Hre_chome_payeDataTable
        Inherits TypedTableBase(Of V_Hre_chome_payeRow)

        Friend columnGroupe_avantage_id, columnSous_type_avntg_id, columnGrp_avntg_ss_t_avntg_Desc, columnNb_hres, columnValeur, columnAutre_conge_id As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_Hre_chome_paye"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_Hre_chome_payeDataTable = CType(MyBase.Clone,V_Hre_chome_payeDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New V_Hre_chome_payeDataTable
        End Function

        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnGrp_avntg_ss_t_avntg_Desc = MyBase.Columns("Grp_avntg_ss_t_avntg_Desc")
            Me.columnNb_hres = MyBase.Columns("Nb_hres")
            Me.columnValeur = MyBase.Columns("Valeur")
            Me.columnAutre_conge_id = MyBase.Columns("Autre_conge_id")
        End Sub

        Private Sub InitClass()
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnGrp_avntg_ss_t_avntg_Desc = MyBase.Columns.Add("Grp_avntg_ss_t_avntg_Desc", GetType(String))
            Me.columnNb_hres = MyBase.Columns.Add("Nb_hres", GetType(Decimal))
            Me.columnValeur = MyBase.Columns.Add("Valeur", GetType(String))
            Me.columnAutre_conge_id = MyBase.Columns.Add("Autre_conge_id", GetType(Integer))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_Hre_chome_payeRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_Hre_chome_payeRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_Hre_chome_payeRow
        Inherits DataRow

        Private tableV_Hre_chome_paye As V_Hre_chome_payeDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_Hre_chome_paye = CType(Me.Table,V_Hre_chome_payeDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_Hre_chome_paye.columnGroupe_avantage_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_Hre_chome_paye.columnSous_type_avntg_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property Grp_avntg_ss_t_avntg_Desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_Hre_chome_paye.columnGrp_avntg_ss_t_avntg_Desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_Desc' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.columnGrp_avntg_ss_t_avntg_Desc) = value
            End Set
        End Property

        Public Property Nb_hres() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_Hre_chome_paye.columnNb_hres),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Nb_hres' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.columnNb_hres) = value
            End Set
        End Property

        Public Property Valeur() As String
            Get
                Try
                    Return CType(Me(Me.tableV_Hre_chome_paye.columnValeur),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Valeur' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.columnValeur) = value
            End Set
        End Property

        Public Property Autre_conge_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_Hre_chome_paye.columnAutre_conge_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Autre_conge_id' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.columnAutre_conge_id) = value
            End Set
        End Property
    End Class
End Class
