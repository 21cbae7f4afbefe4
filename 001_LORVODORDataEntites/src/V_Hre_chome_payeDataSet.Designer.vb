Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_Hre_chome_payeDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_Hre_chome_paye As V_Hre_chome_payeDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_Hre_chome_paye() As V_Hre_chome_payeDataTable
        Get
            Return Me.tableV_Hre_chome_paye
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_Hre_chome_payeDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_Hre_chome_payeDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_Hre_chome_paye = New V_Hre_chome_payeDataTable
        MyBase.Tables.Add(Me.tableV_Hre_chome_paye)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_Hre_chome_payeDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_Hre_chome_payeRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columnGrp_avntg_ss_t_avntg_Desc As Global.System.Data.DataColumn
        
        Private columnNb_hres As Global.System.Data.DataColumn
        
        Private columnValeur As Global.System.Data.DataColumn
        
        Private columnAutre_conge_id As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_Hre_chome_paye"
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
        
        Public ReadOnly Property Grp_avntg_ss_t_avntg_DescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp_avntg_ss_t_avntg_Desc
            End Get
        End Property
        
        Public ReadOnly Property Nb_hresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNb_hres
            End Get
        End Property
        
        Public ReadOnly Property ValeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValeur
            End Get
        End Property
        
        Public ReadOnly Property Autre_conge_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutre_conge_id
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_Hre_chome_payeDataTable = CType(MyBase.Clone,V_Hre_chome_payeDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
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
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columnGrp_avntg_ss_t_avntg_Desc = New Global.System.Data.DataColumn("Grp_avntg_ss_t_avntg_Desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp_avntg_ss_t_avntg_Desc)
            Me.columnNb_hres = New Global.System.Data.DataColumn("Nb_hres", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNb_hres)
            Me.columnValeur = New Global.System.Data.DataColumn("Valeur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValeur)
            Me.columnAutre_conge_id = New Global.System.Data.DataColumn("Autre_conge_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutre_conge_id)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_Hre_chome_payeRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_Hre_chome_payeRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_Hre_chome_payeRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_Hre_chome_paye As V_Hre_chome_payeDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_Hre_chome_paye = CType(Me.Table,V_Hre_chome_payeDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_Hre_chome_paye.Groupe_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_Hre_chome_paye.Sous_type_avntg_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property Grp_avntg_ss_t_avntg_Desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_Hre_chome_paye.Grp_avntg_ss_t_avntg_DescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_Desc' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.Grp_avntg_ss_t_avntg_DescColumn) = value
            End Set
        End Property
        
        Public Property Nb_hres() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_Hre_chome_paye.Nb_hresColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Nb_hres' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.Nb_hresColumn) = value
            End Set
        End Property
        
        Public Property Valeur() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_Hre_chome_paye.ValeurColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Valeur' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.ValeurColumn) = value
            End Set
        End Property
        
        Public Property Autre_conge_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_Hre_chome_paye.Autre_conge_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Autre_conge_id' dans la table 'V_Hre_chome_paye' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Hre_chome_paye.Autre_conge_idColumn) = value
            End Set
        End Property
    End Class
End Class
