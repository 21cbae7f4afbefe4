Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_Sommaire_Remun_AVPDataSet
    Inherits DataSet

    Private tableV_Sommaire_Remun_AVP As V_Sommaire_Remun_AVPDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_Sommaire_Remun_AVPDataSet"
        Me.Namespace = "http://tempuri.org/V_Sommaire_Remun_AVPDataSet.xsd"
        Me.tableV_Sommaire_Remun_AVP = New V_Sommaire_Remun_AVPDataTable
        MyBase.Tables.Add(Me.tableV_Sommaire_Remun_AVP)
    End Sub

    Public ReadOnly Property V_Sommaire_Remun_AVP() As V_Sommaire_Remun_AVPDataTable
        Get
            Return Me.tableV_Sommaire_Remun_AVP
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_Sommaire_Remun_AVPDataTable
        Inherits TypedTableBase(Of V_Sommaire_Remun_AVPRow)

        Friend columnReforder, columnType_gen, columnType_avantage_desc, columnDescription, columnGrp_avntg_ss_t_avntg_Valeur, columnGrp_avntg_ss_t_avntg_TypeDonnee, columnPourcentage, columnValeur, columnGroupe_avantage_id As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_Sommaire_Remun_AVP"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_Sommaire_Remun_AVPDataTable = CType(MyBase.Clone,V_Sommaire_Remun_AVPDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnReforder = MyBase.Columns.Add("Reforder", GetType(Integer))
            Me.columnType_gen = MyBase.Columns.Add("Type_gen", GetType(String))
            Me.columnType_avantage_desc = MyBase.Columns.Add("Type_avantage_desc", GetType(String))
            Me.columnDescription = MyBase.Columns.Add("Description", GetType(String))
            Me.columnGrp_avntg_ss_t_avntg_Valeur = MyBase.Columns.Add("Grp_avntg_ss_t_avntg_Valeur", GetType(Decimal))
            Me.columnGrp_avntg_ss_t_avntg_TypeDonnee = MyBase.Columns.Add("Grp_avntg_ss_t_avntg_TypeDonnee", GetType(Integer))
            Me.columnPourcentage = MyBase.Columns.Add("Pourcentage", GetType(Decimal))
            Me.columnValeur = MyBase.Columns.Add("Valeur", GetType(Decimal))
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_Sommaire_Remun_AVPRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_Sommaire_Remun_AVPRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_Sommaire_Remun_AVPRow
        Inherits DataRow

        Private tableV_Sommaire_Remun_AVP As V_Sommaire_Remun_AVPDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_Sommaire_Remun_AVP = CType(Me.Table,V_Sommaire_Remun_AVPDataTable)
        End Sub

        Public Property Reforder() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.columnReforder),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Reforder' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.columnReforder) = value
            End Set
        End Property

        Public Property Type_gen() As String
            Get
                Try
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.columnType_gen),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Type_gen' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.columnType_gen) = value
            End Set
        End Property

        Public Property Type_avantage_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.columnType_avantage_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Type_avantage_desc' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.columnType_avantage_desc) = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.columnDescription),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Description' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.columnDescription) = value
            End Set
        End Property

        Public Property Grp_avntg_ss_t_avntg_Valeur() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.columnGrp_avntg_ss_t_avntg_Valeur),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_Valeur' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.columnGrp_avntg_ss_t_avntg_Valeur) = value
            End Set
        End Property

        Public Property Grp_avntg_ss_t_avntg_TypeDonnee() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.columnGrp_avntg_ss_t_avntg_TypeDonnee),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Grp_avntg_ss_t_avntg_TypeDonnee' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.columnGrp_avntg_ss_t_avntg_TypeDonnee) = value
            End Set
        End Property

        Public Property Pourcentage() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.columnPourcentage),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Pourcentage' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.columnPourcentage) = value
            End Set
        End Property

        Public Property Valeur() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.columnValeur),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Valeur' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.columnValeur) = value
            End Set
        End Property

        Public Property Groupe_avantage_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_Sommaire_Remun_AVP.columnGroupe_avantage_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_Sommaire_Remun_AVP' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_Sommaire_Remun_AVP.columnGroupe_avantage_id) = value
            End Set
        End Property
    End Class
End Class
