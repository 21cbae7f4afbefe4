Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Categ_reslt_calclDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablecateg_reslt_calcl As categ_reslt_calclDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property categ_reslt_calcl() As categ_reslt_calclDataTable
        Get
            Return Me.tablecateg_reslt_calcl
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Categ_reslt_calclDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Categ_reslt_calclDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tablecateg_reslt_calcl = New categ_reslt_calclDataTable
        MyBase.Tables.Add(Me.tablecateg_reslt_calcl)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class categ_reslt_calclDataTable
        Inherits Global.System.Data.TypedTableBase(Of categ_reslt_calclRow)
        
        Private columnsous_dossierID As Global.System.Data.DataColumn
        
        Private columncateg_empl_ID As Global.System.Data.DataColumn
        
        Private columnmethd_globl_m As Global.System.Data.DataColumn
        
        Private columnmethd_globl_b As Global.System.Data.DataColumn
        
        Private columnmethd_globl_taux_calcl As Global.System.Data.DataColumn
        
        Private columnmethd_indiv_paire As Global.System.Data.DataColumn
        
        Private columnmethd_indiv_regle_trois As Global.System.Data.DataColumn
        
        Private columnmethd_indiv_valr_point As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "categ_reslt_calcl"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsous_dossierID
            End Get
        End Property
        
        Public ReadOnly Property categ_empl_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_empl_ID
            End Get
        End Property
        
        Public ReadOnly Property methd_globl_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmethd_globl_m
            End Get
        End Property
        
        Public ReadOnly Property methd_globl_bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmethd_globl_b
            End Get
        End Property
        
        Public ReadOnly Property methd_globl_taux_calclColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmethd_globl_taux_calcl
            End Get
        End Property
        
        Public ReadOnly Property methd_indiv_paireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmethd_indiv_paire
            End Get
        End Property
        
        Public ReadOnly Property methd_indiv_regle_troisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmethd_indiv_regle_trois
            End Get
        End Property
        
        Public ReadOnly Property methd_indiv_valr_pointColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmethd_indiv_valr_point
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As categ_reslt_calclDataTable = CType(MyBase.Clone,categ_reslt_calclDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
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
            Me.columnsous_dossierID = New Global.System.Data.DataColumn("sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsous_dossierID)
            Me.columncateg_empl_ID = New Global.System.Data.DataColumn("categ_empl_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_empl_ID)
            Me.columnmethd_globl_m = New Global.System.Data.DataColumn("methd_globl_m", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmethd_globl_m)
            Me.columnmethd_globl_b = New Global.System.Data.DataColumn("methd_globl_b", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmethd_globl_b)
            Me.columnmethd_globl_taux_calcl = New Global.System.Data.DataColumn("methd_globl_taux_calcl", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmethd_globl_taux_calcl)
            Me.columnmethd_indiv_paire = New Global.System.Data.DataColumn("methd_indiv_paire", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmethd_indiv_paire)
            Me.columnmethd_indiv_regle_trois = New Global.System.Data.DataColumn("methd_indiv_regle_trois", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmethd_indiv_regle_trois)
            Me.columnmethd_indiv_valr_point = New Global.System.Data.DataColumn("methd_indiv_valr_point", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmethd_indiv_valr_point)
            Me.columnsous_dossierID.AllowDBNull = false
            Me.columncateg_empl_ID.AllowDBNull = false
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New categ_reslt_calclRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(categ_reslt_calclRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class categ_reslt_calclRow
        Inherits Global.System.Data.DataRow
        
        Private tablecateg_reslt_calcl As categ_reslt_calclDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablecateg_reslt_calcl = CType(Me.Table,categ_reslt_calclDataTable)
        End Sub
        
        Public Property sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tablecateg_reslt_calcl.sous_dossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.sous_dossierIDColumn) = value
            End Set
        End Property
        
        Public Property categ_empl_ID() As Integer
            Get
                Return CType(Me(Me.tablecateg_reslt_calcl.categ_empl_IDColumn),Integer)
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.categ_empl_IDColumn) = value
            End Set
        End Property
        
        Public Property methd_globl_m() As Double
            Get
                Try 
                    Return CType(Me(Me.tablecateg_reslt_calcl.methd_globl_mColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'methd_globl_m' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.methd_globl_mColumn) = value
            End Set
        End Property
        
        Public Property methd_globl_b() As Double
            Get
                Try 
                    Return CType(Me(Me.tablecateg_reslt_calcl.methd_globl_bColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'methd_globl_b' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.methd_globl_bColumn) = value
            End Set
        End Property
        
        Public Property methd_globl_taux_calcl() As Double
            Get
                Try 
                    Return CType(Me(Me.tablecateg_reslt_calcl.methd_globl_taux_calclColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'methd_globl_taux_calcl' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.methd_globl_taux_calclColumn) = value
            End Set
        End Property
        
        Public Property methd_indiv_paire() As Double
            Get
                Try 
                    Return CType(Me(Me.tablecateg_reslt_calcl.methd_indiv_paireColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'methd_indiv_paire' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.methd_indiv_paireColumn) = value
            End Set
        End Property
        
        Public Property methd_indiv_regle_trois() As Double
            Get
                Try 
                    Return CType(Me(Me.tablecateg_reslt_calcl.methd_indiv_regle_troisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'methd_indiv_regle_trois' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.methd_indiv_regle_troisColumn) = value
            End Set
        End Property
        
        Public Property methd_indiv_valr_point() As Double
            Get
                Try 
                    Return CType(Me(Me.tablecateg_reslt_calcl.methd_indiv_valr_pointColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'methd_indiv_valr_point' dans la table 'categ_reslt_calcl' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablecateg_reslt_calcl.methd_indiv_valr_pointColumn) = value
            End Set
        End Property
        
        Public Function Ismethd_globl_mNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.methd_globl_mColumn)
        End Function
        
        Public Sub Setmethd_globl_mNull()
            Me(Me.tablecateg_reslt_calcl.methd_globl_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Ismethd_globl_bNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.methd_globl_bColumn)
        End Function
        
        Public Sub Setmethd_globl_bNull()
            Me(Me.tablecateg_reslt_calcl.methd_globl_bColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Ismethd_globl_taux_calclNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.methd_globl_taux_calclColumn)
        End Function
        
        Public Sub Setmethd_globl_taux_calclNull()
            Me(Me.tablecateg_reslt_calcl.methd_globl_taux_calclColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Ismethd_indiv_paireNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.methd_indiv_paireColumn)
        End Function
        
        Public Sub Setmethd_indiv_paireNull()
            Me(Me.tablecateg_reslt_calcl.methd_indiv_paireColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Ismethd_indiv_regle_troisNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.methd_indiv_regle_troisColumn)
        End Function
        
        Public Sub Setmethd_indiv_regle_troisNull()
            Me(Me.tablecateg_reslt_calcl.methd_indiv_regle_troisColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Ismethd_indiv_valr_pointNull() As Boolean
            Return Me.IsNull(Me.tablecateg_reslt_calcl.methd_indiv_valr_pointColumn)
        End Function
        
        Public Sub Setmethd_indiv_valr_pointNull()
            Me(Me.tablecateg_reslt_calcl.methd_indiv_valr_pointColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
