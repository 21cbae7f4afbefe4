Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Grp_avntg_ss_t_avntgDataSet
    Inherits DataSet

    Private tablegrp_avntg_ss_t_avntg As grp_avntg_ss_t_avntgDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Grp_avntg_ss_t_avntgDataSet"
        Me.Namespace = "http://tempuri.org/Grp_avntg_ss_t_avntgDataSet.xsd"
        Me.tablegrp_avntg_ss_t_avntg = New grp_avntg_ss_t_avntgDataTable
        MyBase.Tables.Add(Me.tablegrp_avntg_ss_t_avntg)
    End Sub

    Public ReadOnly Property grp_avntg_ss_t_avntg() As grp_avntg_ss_t_avntgDataTable
        Get
            Return Me.tablegrp_avntg_ss_t_avntg
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class grp_avntg_ss_t_avntgDataTable
        Inherits TypedTableBase(Of grp_avntg_ss_t_avntgRow)

        Friend columnGroupe_avantage_id, columnSous_type_avntg_id, columngrp_avntg_ss_t_avntg_TypeDonnee, columngrp_avntg_ss_t_avntg_Valeur, columngrp_avntg_ss_t_avntg_Desc, columngrp_avntg_ss_t_avntg_Valeur_afich, columngrp_avntg_ss_t_avntg_Justification As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "grp_avntg_ss_t_avntg"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As grp_avntg_ss_t_avntgDataTable = CType(MyBase.Clone,grp_avntg_ss_t_avntgDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columngrp_avntg_ss_t_avntg_TypeDonnee = MyBase.Columns.Add("grp_avntg_ss_t_avntg_TypeDonnee", GetType(Integer))
            Me.columngrp_avntg_ss_t_avntg_Valeur = MyBase.Columns.Add("grp_avntg_ss_t_avntg_Valeur", GetType(Decimal))
            Me.columngrp_avntg_ss_t_avntg_Desc = MyBase.Columns.Add("grp_avntg_ss_t_avntg_Desc", GetType(String))
            Me.columngrp_avntg_ss_t_avntg_Valeur_afich = MyBase.Columns.Add("grp_avntg_ss_t_avntg_Valeur_afich", GetType(Decimal))
            Me.columngrp_avntg_ss_t_avntg_Justification = MyBase.Columns.Add("grp_avntg_ss_t_avntg_Justification", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnGroupe_avantage_id, Me.columnSous_type_avntg_id}, true))
            Me.columnGroupe_avantage_id.AllowDBNull = false
            Me.columnSous_type_avntg_id.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New grp_avntg_ss_t_avntgRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(grp_avntg_ss_t_avntgRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class grp_avntg_ss_t_avntgRow
        Inherits DataRow

        Private tablegrp_avntg_ss_t_avntg As grp_avntg_ss_t_avntgDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablegrp_avntg_ss_t_avntg = CType(Me.Table,grp_avntg_ss_t_avntgDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.columnGroupe_avantage_id),Integer)
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_id() As Integer
            Get
                Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.columnSous_type_avntg_id),Integer)
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property grp_avntg_ss_t_avntg_TypeDonnee() As Integer
            Get
                Try
                    Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_TypeDonnee),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'grp_avntg_ss_t_avntg_TypeDonnee' dans la table 'grp_avntg_ss_t_avntg' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_TypeDonnee) = value
            End Set
        End Property

        Public Property grp_avntg_ss_t_avntg_Valeur() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Valeur),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'grp_avntg_ss_t_avntg_Valeur' dans la table 'grp_avntg_ss_t_avntg' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Valeur) = value
            End Set
        End Property

        Public Property grp_avntg_ss_t_avntg_Desc() As String
            Get
                Try
                    Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'grp_avntg_ss_t_avntg_Desc' dans la table 'grp_avntg_ss_t_avntg' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Desc) = value
            End Set
        End Property

        Public Property grp_avntg_ss_t_avntg_Valeur_afich() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Valeur_afich),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'grp_avntg_ss_t_avntg_Valeur_afich' dans la table 'grp_avntg_ss_t_avntg' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Valeur_afich) = value
            End Set
        End Property

        Public Property grp_avntg_ss_t_avntg_Justification() As String
            Get
                Try
                    Return CType(Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Justification),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'grp_avntg_ss_t_avntg_Justification' dans la table 'grp_avntg_ss_t_avntg' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Justification) = value
            End Set
        End Property

        Public Function Isgrp_avntg_ss_t_avntg_TypeDonneeNull() As Boolean
            Return Me.IsNull(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_TypeDonnee)
        End Function

        Public Sub Setgrp_avntg_ss_t_avntg_TypeDonneeNull()
            Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_TypeDonnee) = Convert.DBNull
        End Sub

        Public Function Isgrp_avntg_ss_t_avntg_ValeurNull() As Boolean
            Return Me.IsNull(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Valeur)
        End Function

        Public Sub Setgrp_avntg_ss_t_avntg_ValeurNull()
            Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Valeur) = Convert.DBNull
        End Sub

        Public Function Isgrp_avntg_ss_t_avntg_DescNull() As Boolean
            Return Me.IsNull(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Desc)
        End Function

        Public Sub Setgrp_avntg_ss_t_avntg_DescNull()
            Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Desc) = Convert.DBNull
        End Sub

        Public Function Isgrp_avntg_ss_t_avntg_Valeur_afichNull() As Boolean
            Return Me.IsNull(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Valeur_afich)
        End Function

        Public Sub Setgrp_avntg_ss_t_avntg_Valeur_afichNull()
            Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Valeur_afich) = Convert.DBNull
        End Sub

        Public Function Isgrp_avntg_ss_t_avntg_JustificationNull() As Boolean
            Return Me.IsNull(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Justification)
        End Function

        Public Sub Setgrp_avntg_ss_t_avntg_JustificationNull()
            Me(Me.tablegrp_avntg_ss_t_avntg.columngrp_avntg_ss_t_avntg_Justification) = Convert.DBNull
        End Sub
    End Class
End Class
