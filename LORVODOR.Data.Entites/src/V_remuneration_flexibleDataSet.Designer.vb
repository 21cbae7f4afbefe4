Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_remuneration_flexibleDataSet
    Inherits DataSet

    Private tableV_remuneration_flexible As V_remuneration_flexibleDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_remuneration_flexibleDataSet"
        Me.Namespace = "http://tempuri.org/V_remuneration_flexibleDataSet.xsd"
        Me.tableV_remuneration_flexible = New V_remuneration_flexibleDataTable
        MyBase.Tables.Add(Me.tableV_remuneration_flexible)
    End Sub

    Public ReadOnly Property V_remuneration_flexible() As V_remuneration_flexibleDataTable
        Get
            Return Me.tableV_remuneration_flexible
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_remuneration_flexibleDataTable
        Inherits TypedTableBase(Of V_remuneration_flexibleRow)

        Friend columnGroupe_avantage_id, columnSous_type_avntg_id, columnGrp_avntg_ss_t_avntg_TypeDonnee, columnGrp_avntg_ss_t_avntg_Valeur, columnGrp_avntg_ss_t_avntg_Desc, columnGrp_avntg_ss_t_avntg_TypeDonneeDesc, columnSous_type_avntg_desc, columnDescriptionRemunFlexible, columnremun_nbr_period As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_remuneration_flexible"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_remuneration_flexibleDataTable = CType(MyBase.Clone,V_remuneration_flexibleDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New V_remuneration_flexibleDataTable
        End Function

        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnGrp_avntg_ss_t_avntg_TypeDonnee = MyBase.Columns("Grp_avntg_ss_t_avntg_TypeDonnee")
            Me.columnGrp_avntg_ss_t_avntg_Valeur = MyBase.Columns("Grp_avntg_ss_t_avntg_Valeur")
            Me.columnGrp_avntg_ss_t_avntg_Desc = MyBase.Columns("Grp_avntg_ss_t_avntg_Desc")
            Me.columnGrp_avntg_ss_t_avntg_TypeDonneeDesc = MyBase.Columns("Grp_avntg_ss_t_avntg_TypeDonneeDesc")
            Me.columnSous_type_avntg_desc = MyBase.Columns("Sous_type_avntg_desc")
            Me.columnDescriptionRemunFlexible = MyBase.Columns("DescriptionRemunFlexible")
            Me.columnremun_nbr_period = MyBase.Columns("remun_nbr_period")
        End Sub

        Private Sub InitClass()
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnGrp_avntg_ss_t_avntg_TypeDonnee = MyBase.Columns.Add("Grp_avntg_ss_t_avntg_TypeDonnee", GetType(Integer))
            Me.columnGrp_avntg_ss_t_avntg_Valeur = MyBase.Columns.Add("Grp_avntg_ss_t_avntg_Valeur", GetType(Decimal))
            Me.columnGrp_avntg_ss_t_avntg_Desc = MyBase.Columns.Add("Grp_avntg_ss_t_avntg_Desc", GetType(String))
            Me.columnGrp_avntg_ss_t_avntg_TypeDonneeDesc = MyBase.Columns.Add("Grp_avntg_ss_t_avntg_TypeDonneeDesc", GetType(String))
            Me.columnSous_type_avntg_desc = MyBase.Columns.Add("Sous_type_avntg_desc", GetType(String))
            Me.columnDescriptionRemunFlexible = MyBase.Columns.Add("DescriptionRemunFlexible", GetType(String))
            Me.columnremun_nbr_period = MyBase.Columns.Add("remun_nbr_period", GetType(Object))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_remuneration_flexibleRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_remuneration_flexibleRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_remuneration_flexibleRow
        Inherits DataRow

        Private tableV_remuneration_flexible As V_remuneration_flexibleDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_remuneration_flexible = CType(Me.Table,V_remuneration_flexibleDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_remuneration_flexible.columnGroupe_avantage_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_remuneration_flexible.columnSous_type_avntg_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property Grp_avntg_ss_t_avntg_TypeDonnee() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_remuneration_flexible.columnGrp_avntg_ss_t_avntg_TypeDonnee),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_TypeDonnee' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.columnGrp_avntg_ss_t_avntg_TypeDonnee) = value
            End Set
        End Property

        Public Property Grp_avntg_ss_t_avntg_Valeur() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_remuneration_flexible.columnGrp_avntg_ss_t_avntg_Valeur),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_Valeur' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.columnGrp_avntg_ss_t_avntg_Valeur) = value
            End Set
        End Property

        Public Property Grp_avntg_ss_t_avntg_Desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_remuneration_flexible.columnGrp_avntg_ss_t_avntg_Desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_Desc' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.columnGrp_avntg_ss_t_avntg_Desc) = value
            End Set
        End Property

        Public Property Grp_avntg_ss_t_avntg_TypeDonneeDesc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_remuneration_flexible.columnGrp_avntg_ss_t_avntg_TypeDonneeDesc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_TypeDonneeDesc' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.columnGrp_avntg_ss_t_avntg_TypeDonneeDesc) = value
            End Set
        End Property

        Public Property Sous_type_avntg_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_remuneration_flexible.columnSous_type_avntg_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_desc' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.columnSous_type_avntg_desc) = value
            End Set
        End Property

        Public Property DescriptionRemunFlexible() As String
            Get
                Try
                    Return CType(Me(Me.tableV_remuneration_flexible.columnDescriptionRemunFlexible),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'DescriptionRemunFlexible' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.columnDescriptionRemunFlexible) = value
            End Set
        End Property

        Public Property remun_nbr_period() As Object
            Get
                Return Me(Me.tableV_remuneration_flexible.columnremun_nbr_period)
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.columnremun_nbr_period) = value
            End Set
        End Property
    End Class
End Class
