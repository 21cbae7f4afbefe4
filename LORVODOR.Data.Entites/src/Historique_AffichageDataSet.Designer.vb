Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Historique_AffichageDataSet
    Inherits DataSet

    Private tableHistorique_Affichage As Historique_AffichageDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "Historique_AffichageDataSet"
        Me.Namespace = "http://tempuri.org/Historique_AffichageDataSet.xsd"
        Me.tableHistorique_Affichage = New Historique_AffichageDataTable
        MyBase.Tables.Add(Me.tableHistorique_Affichage)
    End Sub

    Public ReadOnly Property Historique_Affichage() As Historique_AffichageDataTable
        Get
            Return Me.tableHistorique_Affichage
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Historique_AffichageDataTable
        Inherits TypedTableBase(Of Historique_AffichageRow)

        Friend columnhisto_ID, columnsous_dossier_ID, columnhisto_date_prod_rap_affich, columnhisto_nom_pdf_rap_affich, columnrapportID As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "Historique_Affichage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Function NewHistorique_AffichageRow() As Historique_AffichageRow
            Return CType(Me.NewRow,Historique_AffichageRow)
        End Function

        Public Sub AddHistorique_AffichageRow(ByVal row As Historique_AffichageRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As Historique_AffichageDataTable = CType(MyBase.Clone,Historique_AffichageDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnhisto_ID = MyBase.Columns.Add("histo_ID", GetType(Integer))
            Me.columnsous_dossier_ID = MyBase.Columns.Add("sous_dossier_ID", GetType(Integer))
            Me.columnhisto_date_prod_rap_affich = MyBase.Columns.Add("histo_date_prod_rap_affich", GetType(Date))
            Me.columnhisto_nom_pdf_rap_affich = MyBase.Columns.Add("histo_nom_pdf_rap_affich", GetType(String))
            Me.columnrapportID = MyBase.Columns.Add("rapportID", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnhisto_ID}, true))
            Me.columnhisto_ID.AutoIncrement = true
            Me.columnhisto_ID.AutoIncrementSeed = -1
            Me.columnhisto_ID.AutoIncrementStep = -1
            Me.columnhisto_ID.AllowDBNull = false
            Me.columnsous_dossier_ID.AllowDBNull = false
            Me.columnhisto_date_prod_rap_affich.AllowDBNull = false
            Me.columnhisto_nom_pdf_rap_affich.AllowDBNull = false
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Historique_AffichageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(Historique_AffichageRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Historique_AffichageRow
        Inherits DataRow

        Private tableHistorique_Affichage As Historique_AffichageDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableHistorique_Affichage = CType(Me.Table,Historique_AffichageDataTable)
        End Sub

        Public Property histo_ID() As Integer
            Get
                Return CType(Me(Me.tableHistorique_Affichage.columnhisto_ID),Integer)
            End Get
            Set
                Me(Me.tableHistorique_Affichage.columnhisto_ID) = value
            End Set
        End Property

        Public Property sous_dossier_ID() As Integer
            Get
                Return CType(Me(Me.tableHistorique_Affichage.columnsous_dossier_ID),Integer)
            End Get
            Set
                Me(Me.tableHistorique_Affichage.columnsous_dossier_ID) = value
            End Set
        End Property

        Public Property histo_date_prod_rap_affich() As Date
            Get
                Return CType(Me(Me.tableHistorique_Affichage.columnhisto_date_prod_rap_affich),Date)
            End Get
            Set
                Me(Me.tableHistorique_Affichage.columnhisto_date_prod_rap_affich) = value
            End Set
        End Property

        Public Property histo_nom_pdf_rap_affich() As String
            Get
                Return CType(Me(Me.tableHistorique_Affichage.columnhisto_nom_pdf_rap_affich),String)
            End Get
            Set
                Me(Me.tableHistorique_Affichage.columnhisto_nom_pdf_rap_affich) = value
            End Set
        End Property

        Public Property rapportID() As String
            Get
                Try
                    Return CType(Me(Me.tableHistorique_Affichage.columnrapportID),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'rapportID' dans la table 'Historique_Affichage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableHistorique_Affichage.columnrapportID) = value
            End Set
        End Property

        Public Function IsrapportIDNull() As Boolean
            Return Me.IsNull(Me.tableHistorique_Affichage.columnrapportID)
        End Function

        Public Sub SetrapportIDNull()
            Me(Me.tableHistorique_Affichage.columnrapportID) = Convert.DBNull
        End Sub
    End Class
End Class
