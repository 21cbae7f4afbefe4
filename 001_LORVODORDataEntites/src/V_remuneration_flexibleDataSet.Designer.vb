Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_remuneration_flexibleDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_remuneration_flexible As V_remuneration_flexibleDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_remuneration_flexible() As V_remuneration_flexibleDataTable
        Get
            Return Me.tableV_remuneration_flexible
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_remuneration_flexibleDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_remuneration_flexibleDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_remuneration_flexible = New V_remuneration_flexibleDataTable
        MyBase.Tables.Add(Me.tableV_remuneration_flexible)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_remuneration_flexibleDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_remuneration_flexibleRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columnGrp_avntg_ss_t_avntg_TypeDonnee As Global.System.Data.DataColumn
        
        Private columnGrp_avntg_ss_t_avntg_Valeur As Global.System.Data.DataColumn
        
        Private columnGrp_avntg_ss_t_avntg_Desc As Global.System.Data.DataColumn
        
        Private columnGrp_avntg_ss_t_avntg_TypeDonneeDesc As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_desc As Global.System.Data.DataColumn
        
        Private columnDescriptionRemunFlexible As Global.System.Data.DataColumn
        
        Private columnremun_nbr_period As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_remuneration_flexible"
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
        
        Public ReadOnly Property Grp_avntg_ss_t_avntg_TypeDonneeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp_avntg_ss_t_avntg_TypeDonnee
            End Get
        End Property
        
        Public ReadOnly Property Grp_avntg_ss_t_avntg_ValeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp_avntg_ss_t_avntg_Valeur
            End Get
        End Property
        
        Public ReadOnly Property Grp_avntg_ss_t_avntg_DescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp_avntg_ss_t_avntg_Desc
            End Get
        End Property
        
        Public ReadOnly Property Grp_avntg_ss_t_avntg_TypeDonneeDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp_avntg_ss_t_avntg_TypeDonneeDesc
            End Get
        End Property
        
        Public ReadOnly Property Sous_type_avntg_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_desc
            End Get
        End Property
        
        Public ReadOnly Property DescriptionRemunFlexibleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescriptionRemunFlexible
            End Get
        End Property
        
        Public ReadOnly Property remun_nbr_periodColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnremun_nbr_period
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_remuneration_flexibleDataTable = CType(MyBase.Clone,V_remuneration_flexibleDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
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
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columnGrp_avntg_ss_t_avntg_TypeDonnee = New Global.System.Data.DataColumn("Grp_avntg_ss_t_avntg_TypeDonnee", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp_avntg_ss_t_avntg_TypeDonnee)
            Me.columnGrp_avntg_ss_t_avntg_Valeur = New Global.System.Data.DataColumn("Grp_avntg_ss_t_avntg_Valeur", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp_avntg_ss_t_avntg_Valeur)
            Me.columnGrp_avntg_ss_t_avntg_Desc = New Global.System.Data.DataColumn("Grp_avntg_ss_t_avntg_Desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp_avntg_ss_t_avntg_Desc)
            Me.columnGrp_avntg_ss_t_avntg_TypeDonneeDesc = New Global.System.Data.DataColumn("Grp_avntg_ss_t_avntg_TypeDonneeDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp_avntg_ss_t_avntg_TypeDonneeDesc)
            Me.columnSous_type_avntg_desc = New Global.System.Data.DataColumn("Sous_type_avntg_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_desc)
            Me.columnDescriptionRemunFlexible = New Global.System.Data.DataColumn("DescriptionRemunFlexible", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescriptionRemunFlexible)
            Me.columnremun_nbr_period = New Global.System.Data.DataColumn("remun_nbr_period", GetType(Object), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnremun_nbr_period)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_remuneration_flexibleRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_remuneration_flexibleRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_remuneration_flexibleRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_remuneration_flexible As V_remuneration_flexibleDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_remuneration_flexible = CType(Me.Table,V_remuneration_flexibleDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_remuneration_flexible.Groupe_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_remuneration_flexible.Sous_type_avntg_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property Grp_avntg_ss_t_avntg_TypeDonnee() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_remuneration_flexible.Grp_avntg_ss_t_avntg_TypeDonneeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_TypeDonnee' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.Grp_avntg_ss_t_avntg_TypeDonneeColumn) = value
            End Set
        End Property
        
        Public Property Grp_avntg_ss_t_avntg_Valeur() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_remuneration_flexible.Grp_avntg_ss_t_avntg_ValeurColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_Valeur' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.Grp_avntg_ss_t_avntg_ValeurColumn) = value
            End Set
        End Property
        
        Public Property Grp_avntg_ss_t_avntg_Desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_remuneration_flexible.Grp_avntg_ss_t_avntg_DescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_Desc' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.Grp_avntg_ss_t_avntg_DescColumn) = value
            End Set
        End Property
        
        Public Property Grp_avntg_ss_t_avntg_TypeDonneeDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_remuneration_flexible.Grp_avntg_ss_t_avntg_TypeDonneeDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_TypeDonneeDesc' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.Grp_avntg_ss_t_avntg_TypeDonneeDescColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_remuneration_flexible.Sous_type_avntg_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_desc' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.Sous_type_avntg_descColumn) = value
            End Set
        End Property
        
        Public Property DescriptionRemunFlexible() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_remuneration_flexible.DescriptionRemunFlexibleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DescriptionRemunFlexible' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.DescriptionRemunFlexibleColumn) = value
            End Set
        End Property
        
        Public Property remun_nbr_period() As Object
            Get
                Try 
                    Return CType(Me(Me.tableV_remuneration_flexible.remun_nbr_periodColumn),Object)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'remun_nbr_period' dans la table 'V_remuneration_flexible' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_remuneration_flexible.remun_nbr_periodColumn) = value
            End Set
        End Property
    End Class
End Class
