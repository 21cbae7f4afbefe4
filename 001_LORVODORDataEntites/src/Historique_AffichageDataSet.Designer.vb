Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Historique_AffichageDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableHistorique_Affichage As Historique_AffichageDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Historique_Affichage() As Historique_AffichageDataTable
        Get
            Return Me.tableHistorique_Affichage
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Historique_AffichageDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Historique_AffichageDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableHistorique_Affichage = New Historique_AffichageDataTable
        MyBase.Tables.Add(Me.tableHistorique_Affichage)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Historique_AffichageDataTable
        Inherits Global.System.Data.TypedTableBase(Of Historique_AffichageRow)
        
        Private columnhisto_ID As Global.System.Data.DataColumn
        
        Private columnsous_dossier_ID As Global.System.Data.DataColumn
        
        Private columnhisto_date_prod_rap_affich As Global.System.Data.DataColumn
        
        Private columnhisto_nom_pdf_rap_affich As Global.System.Data.DataColumn
        
        Private columnrapportID As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Historique_Affichage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property histo_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhisto_ID
            End Get
        End Property
        
        Public ReadOnly Property sous_dossier_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsous_dossier_ID
            End Get
        End Property
        
        Public ReadOnly Property histo_date_prod_rap_affichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhisto_date_prod_rap_affich
            End Get
        End Property
        
        Public ReadOnly Property histo_nom_pdf_rap_affichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnhisto_nom_pdf_rap_affich
            End Get
        End Property
        
        Public ReadOnly Property rapportIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrapportID
            End Get
        End Property
        
        Public Overloads Sub AddHistorique_AffichageRow(ByVal row As Historique_AffichageRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Historique_AffichageDataTable = CType(MyBase.Clone,Historique_AffichageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Historique_AffichageDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnhisto_ID = MyBase.Columns("histo_ID")
            Me.columnsous_dossier_ID = MyBase.Columns("sous_dossier_ID")
            Me.columnhisto_date_prod_rap_affich = MyBase.Columns("histo_date_prod_rap_affich")
            Me.columnhisto_nom_pdf_rap_affich = MyBase.Columns("histo_nom_pdf_rap_affich")
            Me.columnrapportID = MyBase.Columns("rapportID")
        End Sub
        
        Private Sub InitClass()
            Me.columnhisto_ID = New Global.System.Data.DataColumn("histo_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhisto_ID)
            Me.columnsous_dossier_ID = New Global.System.Data.DataColumn("sous_dossier_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsous_dossier_ID)
            Me.columnhisto_date_prod_rap_affich = New Global.System.Data.DataColumn("histo_date_prod_rap_affich", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhisto_date_prod_rap_affich)
            Me.columnhisto_nom_pdf_rap_affich = New Global.System.Data.DataColumn("histo_nom_pdf_rap_affich", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnhisto_nom_pdf_rap_affich)
            Me.columnrapportID = New Global.System.Data.DataColumn("rapportID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrapportID)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnhisto_ID}, true))
            Me.columnhisto_ID.AutoIncrement = true
            Me.columnhisto_ID.AutoIncrementSeed = -1
            Me.columnhisto_ID.AutoIncrementStep = -1
            Me.columnhisto_ID.AllowDBNull = false
            Me.columnhisto_ID.Unique = true
            Me.columnsous_dossier_ID.AllowDBNull = false
            Me.columnhisto_date_prod_rap_affich.AllowDBNull = false
            Me.columnhisto_nom_pdf_rap_affich.AllowDBNull = false
        End Sub
        
        Public Function NewHistorique_AffichageRow() As Historique_AffichageRow
            Return CType(Me.NewRow,Historique_AffichageRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Historique_AffichageRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Historique_AffichageRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Historique_AffichageRow
        Inherits Global.System.Data.DataRow
        
        Private tableHistorique_Affichage As Historique_AffichageDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableHistorique_Affichage = CType(Me.Table,Historique_AffichageDataTable)
        End Sub
        
        Public Property histo_ID() As Integer
            Get
                Return CType(Me(Me.tableHistorique_Affichage.histo_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableHistorique_Affichage.histo_IDColumn) = value
            End Set
        End Property
        
        Public Property sous_dossier_ID() As Integer
            Get
                Return CType(Me(Me.tableHistorique_Affichage.sous_dossier_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableHistorique_Affichage.sous_dossier_IDColumn) = value
            End Set
        End Property
        
        Public Property histo_date_prod_rap_affich() As Date
            Get
                Return CType(Me(Me.tableHistorique_Affichage.histo_date_prod_rap_affichColumn),Date)
            End Get
            Set
                Me(Me.tableHistorique_Affichage.histo_date_prod_rap_affichColumn) = value
            End Set
        End Property
        
        Public Property histo_nom_pdf_rap_affich() As String
            Get
                Return CType(Me(Me.tableHistorique_Affichage.histo_nom_pdf_rap_affichColumn),String)
            End Get
            Set
                Me(Me.tableHistorique_Affichage.histo_nom_pdf_rap_affichColumn) = value
            End Set
        End Property
        
        Public Property rapportID() As String
            Get
                Try 
                    Return CType(Me(Me.tableHistorique_Affichage.rapportIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'rapportID' dans la table 'Historique_Affichage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHistorique_Affichage.rapportIDColumn) = value
            End Set
        End Property
        
        Public Function IsrapportIDNull() As Boolean
            Return Me.IsNull(Me.tableHistorique_Affichage.rapportIDColumn)
        End Function
        
        Public Sub SetrapportIDNull()
            Me(Me.tableHistorique_Affichage.rapportIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
