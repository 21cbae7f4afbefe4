Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Grp_avntg_ss_t_avntgDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablegrp_avntg_ss_t_avntg As grp_avntg_ss_t_avntgDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property grp_avntg_ss_t_avntg() As grp_avntg_ss_t_avntgDataTable
        Get
            Return Me.tablegrp_avntg_ss_t_avntg
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Grp_avntg_ss_t_avntgDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Grp_avntg_ss_t_avntgDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tablegrp_avntg_ss_t_avntg = New grp_avntg_ss_t_avntgDataTable
        MyBase.Tables.Add(Me.tablegrp_avntg_ss_t_avntg)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class grp_avntg_ss_t_avntgDataTable
        Inherits Global.System.Data.TypedTableBase(Of grp_avntg_ss_t_avntgRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columngrp_avntg_ss_t_avntg_TypeDonnee As Global.System.Data.DataColumn
        
        Private columngrp_avntg_ss_t_avntg_Valeur As Global.System.Data.DataColumn
        
        Private columngrp_avntg_ss_t_avntg_Desc As Global.System.Data.DataColumn
        
        Private columngrp_avntg_ss_t_avntg_Valeur_afich As Global.System.Data.DataColumn
        
        Private columngrp_avntg_ss_t_avntg_Justification As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "grp_avntg_ss_t_avntg"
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
        
        Public ReadOnly Property grp_avntg_ss_t_avntg_TypeDonneeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngrp_avntg_ss_t_avntg_TypeDonnee
            End Get
        End Property
        
        Public ReadOnly Property grp_avntg_ss_t_avntg_ValeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngrp_avntg_ss_t_avntg_Valeur
            End Get
        End Property
        
        Public ReadOnly Property grp_avntg_ss_t_avntg_DescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngrp_avntg_ss_t_avntg_Desc
            End Get
        End Property
        
        Public ReadOnly Property grp_avntg_ss_t_avntg_Valeur_afichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngrp_avntg_ss_t_avntg_Valeur_afich
            End Get
        End Property
        
        Public ReadOnly Property grp_avntg_ss_t_avntg_JustificationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngrp_avntg_ss_t_avntg_Justification
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As grp_avntg_ss_t_avntgDataTable = CType(MyBase.Clone,grp_avntg_ss_t_avntgDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New grp_avntg_ss_t_avntgDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columngrp_avntg_ss_t_avntg_TypeDonnee = MyBase.Columns("grp_avntg_ss_t_avntg_TypeDonnee")
            Me.columngrp_avntg_ss_t_avntg_Valeur = MyBase.Columns("grp_avntg_ss_t_avntg_Valeur")
            Me.columngrp_avntg_ss_t_avntg_Desc = MyBase.Columns("grp_avntg_ss_t_avntg_Desc")
            Me.columngrp_avntg_ss_t_avntg_Valeur_afich = MyBase.Columns("grp_avntg_ss_t_avntg_Valeur_afich")
            Me.columngrp_avntg_ss_t_avntg_Justification = MyBase.Columns("grp_avntg_ss_t_avntg_Justification")
        End Sub
        
        Private Sub InitClass()
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columngrp_avntg_ss_t_avntg_TypeDonnee = New Global.System.Data.DataColumn("grp_avntg_ss_t_avntg_TypeDonnee", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngrp_avntg_ss_t_avntg_TypeDonnee)
            Me.columngrp_avntg_ss_t_avntg_Valeur = New Global.System.Data.DataColumn("grp_avntg_ss_t_avntg_Valeur", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngrp_avntg_ss_t_avntg_Valeur)
            Me.columngrp_avntg_ss_t_avntg_Desc = New Global.System.Data.DataColumn("grp_avntg_ss_t_avntg_Desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngrp_avntg_ss_t_avntg_Desc)
            Me.columngrp_avntg_ss_t_avntg_Valeur_afich = New Global.System.Data.DataColumn("grp_avntg_ss_t_avntg_Valeur_afich", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngrp_avntg_ss_t_avntg_Valeur_afich)
            Me.columngrp_avntg_ss_t_avntg_Justification = New Global.System.Data.DataColumn("grp_avntg_ss_t_avntg_Justification", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngrp_avntg_ss_t_avntg_Justification)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnGroupe_avantage_id, Me.columnSous_type_avntg_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_id.AllowDBNull = false
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New grp_avntg_ss_t_avntgRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(grp_avntg_ss_t_avntgRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class grp_avntg_ss_t_avntgRow
        Inherits Global.System.Data.DataRow
        
        Private tablegrp_avntg_ss_t_avntg As grp_avntg_ss_t_avntgDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablegrp_avntg_ss_t_avntg = CType(Me.Table,grp_avntg_ss_t_avntgDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.Groupe_avantage_idColumn),Integer)
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.Sous_type_avntg_idColumn),Integer)
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property grp_avntg_ss_t_avntg_TypeDonnee() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_TypeDonneeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'grp_avntg_ss_t_avntg_TypeDonnee' dans la table 'grp_avntg_ss_t_avntg' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_TypeDonneeColumn) = value
            End Set
        End Property
        
        Public Property grp_avntg_ss_t_avntg_Valeur() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_ValeurColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'grp_avntg_ss_t_avntg_Valeur' dans la table 'grp_avntg_ss_t_avntg' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_ValeurColumn) = value
            End Set
        End Property
        
        Public Property grp_avntg_ss_t_avntg_Desc() As String
            Get
                Try 
                    Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_DescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'grp_avntg_ss_t_avntg_Desc' dans la table 'grp_avntg_ss_t_avntg' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_DescColumn) = value
            End Set
        End Property
        
        Public Property grp_avntg_ss_t_avntg_Valeur_afich() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Valeur_afichColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'grp_avntg_ss_t_avntg_Valeur_afich' dans la table 'grp_avntg_ss_t_avntg' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Valeur_afichColumn) = value
            End Set
        End Property
        
        Public Property grp_avntg_ss_t_avntg_Justification() As String
            Get
                Try 
                    Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_JustificationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'grp_avntg_ss_t_avntg_Justification' dans la table 'grp_avntg_ss_t_avntg' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_JustificationColumn) = value
            End Set
        End Property
        
        Public Function Isgrp_avntg_ss_t_avntg_TypeDonneeNull() As Boolean
            Return Me.IsNull(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_TypeDonneeColumn)
        End Function
        
        Public Sub Setgrp_avntg_ss_t_avntg_TypeDonneeNull()
            Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_TypeDonneeColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isgrp_avntg_ss_t_avntg_ValeurNull() As Boolean
            Return Me.IsNull(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_ValeurColumn)
        End Function
        
        Public Sub Setgrp_avntg_ss_t_avntg_ValeurNull()
            Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_ValeurColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isgrp_avntg_ss_t_avntg_DescNull() As Boolean
            Return Me.IsNull(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_DescColumn)
        End Function
        
        Public Sub Setgrp_avntg_ss_t_avntg_DescNull()
            Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_DescColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isgrp_avntg_ss_t_avntg_Valeur_afichNull() As Boolean
            Return Me.IsNull(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Valeur_afichColumn)
        End Function
        
        Public Sub Setgrp_avntg_ss_t_avntg_Valeur_afichNull()
            Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_Valeur_afichColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isgrp_avntg_ss_t_avntg_JustificationNull() As Boolean
            Return Me.IsNull(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_JustificationColumn)
        End Function
        
        Public Sub Setgrp_avntg_ss_t_avntg_JustificationNull()
            Me(Me.tablegrp_avntg_ss_t_avntg.grp_avntg_ss_t_avntg_JustificationColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
