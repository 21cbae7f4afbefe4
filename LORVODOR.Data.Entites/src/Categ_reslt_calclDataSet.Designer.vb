Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Categ_reslt_calclDataSet
    Inherits DataSet

    Private tablecateg_reslt_calcl As categ_reslt_calclDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Categ_reslt_calclDataSet"
        Me.Namespace = "http://tempuri.org/Categ_reslt_calclDataSet.xsd"
        Me.tablecateg_reslt_calcl = New categ_reslt_calclDataTable
        MyBase.Tables.Add(Me.tablecateg_reslt_calcl)
    End Sub

    Public ReadOnly Property categ_reslt_calcl() As categ_reslt_calclDataTable
        Get
            Return Me.tablecateg_reslt_calcl
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class categ_reslt_calclDataTable
        Inherits TypedTableBase(Of categ_reslt_calclRow)

        Friend columnsous_dossierID, columncateg_empl_ID, columnmethd_globl_m, columnmethd_globl_b, columnmethd_globl_taux_calcl, columnmethd_indiv_paire, columnmethd_indiv_regle_trois, columnmethd_indiv_valr_point As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "categ_reslt_calcl"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As categ_reslt_calclDataTable = CType(MyBase.Clone,categ_reslt_calclDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New categ_reslt_calclDataTable
        End Function

        Friend Sub InitVars()
            Me.columnsous_dossierID = MyBase.Columns("sous_dossierID")
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columnmethd_globl_m = MyBase.Columns("methd_globl_m")
            Me.columnmethd_globl_b = MyBase.Columns("methd_globl_b")
            Me.columnmethd_globl_taux_calcl = MyBase.Columns("methd_globl_taux_calcl")
            Me.columnmethd_indiv_paire = MyBase.Columns("methd_indiv_paire")
            Me.columnmethd_indiv_regle_trois = MyBase.Columns("methd_indiv_regle_trois")
            Me.columnmethd_indiv_valr_point = MyBase.Columns("methd_indiv_valr_point")
        End Sub

        Private Sub InitClass()
            Me.columnsous_dossierID = MyBase.Columns.Add("sous_dossierID", GetType(Integer))
            Me.columncateg_empl_ID = MyBase.Columns.Add("categ_empl_ID", GetType(Integer))
            Me.columnmethd_globl_m = MyBase.Columns.Add("methd_globl_m", GetType(Double))
            Me.columnmethd_globl_b = MyBase.Columns.Add("methd_globl_b", GetType(Double))
            Me.columnmethd_globl_taux_calcl = MyBase.Columns.Add("methd_globl_taux_calcl", GetType(Double))
            Me.columnmethd_indiv_paire = MyBase.Columns.Add("methd_indiv_paire", GetType(Double))
            Me.columnmethd_indiv_regle_trois = MyBase.Columns.Add("methd_indiv_regle_trois", GetType(Double))
            Me.columnmethd_indiv_valr_point = MyBase.Columns.Add("methd_indiv_valr_point", GetType(Double))
            Me.columnsous_dossierID.AllowDBNull = false
            Me.columncateg_empl_ID.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New categ_reslt_calclRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(categ_reslt_calclRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class categ_reslt_calclRow
        Inherits DataRow

        Private tablecateg_reslt_calcl As categ_reslt_calclDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablecateg_reslt_calcl = CType(Me.Table,categ_reslt_calclDataTable)
        End Sub

        Public Property sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tablecateg_reslt_calcl.columnsous_dossierID),Integer)
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.columnsous_dossierID) = value
            End Set
        End Property

        Public Property categ_empl_ID() As Integer
            Get
                Return CType(Me(Me.tablecateg_reslt_calcl.columncateg_empl_ID),Integer)
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.columncateg_empl_ID) = value
            End Set
        End Property

        Public Property methd_globl_m() As Double
            Get
                Try
                    Return CType(Me(Me.tablecateg_reslt_calcl.columnmethd_globl_m),Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'methd_globl_m' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.columnmethd_globl_m) = value
            End Set
        End Property

        Public Property methd_globl_b() As Double
            Get
                Try
                    Return CType(Me(Me.tablecateg_reslt_calcl.columnmethd_globl_b),Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'methd_globl_b' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.columnmethd_globl_b) = value
            End Set
        End Property

        Public Property methd_globl_taux_calcl() As Double
            Get
                Try
                    Return CType(Me(Me.tablecateg_reslt_calcl.columnmethd_globl_taux_calcl),Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'methd_globl_taux_calcl' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.columnmethd_globl_taux_calcl) = value
            End Set
        End Property

        Public Property methd_indiv_paire() As Double
            Get
                Try
                    Return CType(Me(Me.tablecateg_reslt_calcl.columnmethd_indiv_paire),Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'methd_indiv_paire' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.columnmethd_indiv_paire) = value
            End Set
        End Property

        Public Property methd_indiv_regle_trois() As Double
            Get
                Try
                    Return CType(Me(Me.tablecateg_reslt_calcl.columnmethd_indiv_regle_trois),Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'methd_indiv_regle_trois' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.columnmethd_indiv_regle_trois) = value
            End Set
        End Property

        Public Property methd_indiv_valr_point() As Double
            Get
                Try
                    Return CType(Me(Me.tablecateg_reslt_calcl.columnmethd_indiv_valr_point),Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'methd_indiv_valr_point' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.columnmethd_indiv_valr_point) = value
            End Set
        End Property

        Public Function Ismethd_globl_mNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.columnmethd_globl_m)
        End Function

        Public Sub Setmethd_globl_mNull()
            Me(Me.tablecateg_reslt_calcl.columnmethd_globl_m) = Convert.DBNull
        End Sub

        Public Function Ismethd_globl_bNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.columnmethd_globl_b)
        End Function

        Public Sub Setmethd_globl_bNull()
            Me(Me.tablecateg_reslt_calcl.columnmethd_globl_b) = Convert.DBNull
        End Sub

        Public Function Ismethd_globl_taux_calclNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.columnmethd_globl_taux_calcl)
        End Function

        Public Sub Setmethd_globl_taux_calclNull()
            Me(Me.tablecateg_reslt_calcl.columnmethd_globl_taux_calcl) = Convert.DBNull
        End Sub

        Public Function Ismethd_indiv_paireNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.columnmethd_indiv_paire)
        End Function

        Public Sub Setmethd_indiv_paireNull()
            Me(Me.tablecateg_reslt_calcl.columnmethd_indiv_paire) = Convert.DBNull
        End Sub

        Public Function Ismethd_indiv_regle_troisNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.columnmethd_indiv_regle_trois)
        End Function

        Public Sub Setmethd_indiv_regle_troisNull()
            Me(Me.tablecateg_reslt_calcl.columnmethd_indiv_regle_trois) = Convert.DBNull
        End Sub

        Public Function Ismethd_indiv_valr_pointNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.columnmethd_indiv_valr_point)
        End Function

        Public Sub Setmethd_indiv_valr_pointNull()
            Me(Me.tablecateg_reslt_calcl.columnmethd_indiv_valr_point) = Convert.DBNull
        End Sub
    End Class
End Class
