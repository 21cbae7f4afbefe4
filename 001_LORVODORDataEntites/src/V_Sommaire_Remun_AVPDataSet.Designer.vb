Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_Sommaire_Remun_AVPDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_Sommaire_Remun_AVP As V_Sommaire_Remun_AVPDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_Sommaire_Remun_AVP() As V_Sommaire_Remun_AVPDataTable
        Get
            Return Me.tableV_Sommaire_Remun_AVP
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_Sommaire_Remun_AVPDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_Sommaire_Remun_AVPDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_Sommaire_Remun_AVP = New V_Sommaire_Remun_AVPDataTable
        MyBase.Tables.Add(Me.tableV_Sommaire_Remun_AVP)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_Sommaire_Remun_AVPDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_Sommaire_Remun_AVPRow)
        
        Private columnReforder As Global.System.Data.DataColumn
        
        Private columnType_gen As Global.System.Data.DataColumn
        
        Private columnType_avantage_desc As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnGrp_avntg_ss_t_avntg_Valeur As Global.System.Data.DataColumn
        
        Private columnGrp_avntg_ss_t_avntg_TypeDonnee As Global.System.Data.DataColumn
        
        Private columnPourcentage As Global.System.Data.DataColumn
        
        Private columnValeur As Global.System.Data.DataColumn
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_Sommaire_Remun_AVP"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property ReforderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnReforder
            End Get
        End Property
        
        Public ReadOnly Property Type_genColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_gen
            End Get
        End Property
        
        Public ReadOnly Property Type_avantage_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_avantage_desc
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property Grp_avntg_ss_t_avntg_ValeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp_avntg_ss_t_avntg_Valeur
            End Get
        End Property
        
        Public ReadOnly Property Grp_avntg_ss_t_avntg_TypeDonneeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGrp_avntg_ss_t_avntg_TypeDonnee
            End Get
        End Property
        
        Public ReadOnly Property PourcentageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPourcentage
            End Get
        End Property
        
        Public ReadOnly Property ValeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValeur
            End Get
        End Property
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_Sommaire_Remun_AVPDataTable = CType(MyBase.Clone,V_Sommaire_Remun_AVPDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_Sommaire_Remun_AVPDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnReforder = MyBase.Columns("Reforder")
            Me.columnType_gen = MyBase.Columns("Type_gen")
            Me.columnType_avantage_desc = MyBase.Columns("Type_avantage_desc")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnGrp_avntg_ss_t_avntg_Valeur = MyBase.Columns("Grp_avntg_ss_t_avntg_Valeur")
            Me.columnGrp_avntg_ss_t_avntg_TypeDonnee = MyBase.Columns("Grp_avntg_ss_t_avntg_TypeDonnee")
            Me.columnPourcentage = MyBase.Columns("Pourcentage")
            Me.columnValeur = MyBase.Columns("Valeur")
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
        End Sub
        
        Private Sub InitClass()
            Me.columnReforder = New Global.System.Data.DataColumn("Reforder", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnReforder)
            Me.columnType_gen = New Global.System.Data.DataColumn("Type_gen", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_gen)
            Me.columnType_avantage_desc = New Global.System.Data.DataColumn("Type_avantage_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_avantage_desc)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnGrp_avntg_ss_t_avntg_Valeur = New Global.System.Data.DataColumn("Grp_avntg_ss_t_avntg_Valeur", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp_avntg_ss_t_avntg_Valeur)
            Me.columnGrp_avntg_ss_t_avntg_TypeDonnee = New Global.System.Data.DataColumn("Grp_avntg_ss_t_avntg_TypeDonnee", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGrp_avntg_ss_t_avntg_TypeDonnee)
            Me.columnPourcentage = New Global.System.Data.DataColumn("Pourcentage", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPourcentage)
            Me.columnValeur = New Global.System.Data.DataColumn("Valeur", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValeur)
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_Sommaire_Remun_AVPRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_Sommaire_Remun_AVPRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_Sommaire_Remun_AVPRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_Sommaire_Remun_AVP As V_Sommaire_Remun_AVPDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_Sommaire_Remun_AVP = CType(Me.Table,V_Sommaire_Remun_AVPDataTable)
        End Sub
        
        Public Property Reforder() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.ReforderColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Reforder' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.ReforderColumn) = value
            End Set
        End Property
        
        Public Property Type_gen() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.Type_genColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Type_gen' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.Type_genColumn) = value
            End Set
        End Property
        
        Public Property Type_avantage_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.Type_avantage_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Type_avantage_desc' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.Type_avantage_descColumn) = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Description' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.DescriptionColumn) = value
            End Set
        End Property
        
        Public Property Grp_avntg_ss_t_avntg_Valeur() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.Grp_avntg_ss_t_avntg_ValeurColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_Valeur' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.Grp_avntg_ss_t_avntg_ValeurColumn) = value
            End Set
        End Property
        
        Public Property Grp_avntg_ss_t_avntg_TypeDonnee() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.Grp_avntg_ss_t_avntg_TypeDonneeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_TypeDonnee' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.Grp_avntg_ss_t_avntg_TypeDonneeColumn) = value
            End Set
        End Property
        
        Public Property Pourcentage() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.PourcentageColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Pourcentage' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.PourcentageColumn) = value
            End Set
        End Property
        
        Public Property Valeur() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.ValeurColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Valeur' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.ValeurColumn) = value
            End Set
        End Property
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.Groupe_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.Groupe_avantage_idColumn) = value
            End Set
        End Property
    End Class
End Class
