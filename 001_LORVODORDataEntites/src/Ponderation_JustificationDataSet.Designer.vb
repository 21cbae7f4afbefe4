Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class Ponderation_JustificationDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablePonderation_Justification As Ponderation_JustificationDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property Ponderation_Justification() As Ponderation_JustificationDataTable
        Get
            Return Me.tablePonderation_Justification
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "Ponderation_JustificationDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Ponderation_JustificationDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tablePonderation_Justification = New Ponderation_JustificationDataTable
        MyBase.Tables.Add(Me.tablePonderation_Justification)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class Ponderation_JustificationDataTable
        Inherits Global.System.Data.TypedTableBase(Of Ponderation_JustificationRow)
        
        Private columncriter_just_ID As Global.System.Data.DataColumn
        
        Private columnsous_dossier_ID As Global.System.Data.DataColumn
        
        Private columnPonderation_just_texte As Global.System.Data.DataColumn
        
        Private columnPonderation_valeur As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "Ponderation_Justification"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property criter_just_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_just_ID
            End Get
        End Property
        
        Public ReadOnly Property sous_dossier_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsous_dossier_ID
            End Get
        End Property
        
        Public ReadOnly Property Ponderation_just_texteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_just_texte
            End Get
        End Property
        
        Public ReadOnly Property Ponderation_valeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_valeur
            End Get
        End Property
        
        Public Overloads Sub AddPonderation_JustificationRow(ByVal row As Ponderation_JustificationRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Ponderation_JustificationDataTable = CType(MyBase.Clone,Ponderation_JustificationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Ponderation_JustificationDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columncriter_just_ID = MyBase.Columns("criter_just_ID")
            Me.columnsous_dossier_ID = MyBase.Columns("sous_dossier_ID")
            Me.columnPonderation_just_texte = MyBase.Columns("Ponderation_just_texte")
            Me.columnPonderation_valeur = MyBase.Columns("Ponderation_valeur")
        End Sub
        
        Private Sub InitClass()
            Me.columncriter_just_ID = New Global.System.Data.DataColumn("criter_just_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_just_ID)
            Me.columnsous_dossier_ID = New Global.System.Data.DataColumn("sous_dossier_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsous_dossier_ID)
            Me.columnPonderation_just_texte = New Global.System.Data.DataColumn("Ponderation_just_texte", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_just_texte)
            Me.columnPonderation_valeur = New Global.System.Data.DataColumn("Ponderation_valeur", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_valeur)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columncriter_just_ID, Me.columnsous_dossier_ID}, true))
            Me.columncriter_just_ID.AllowDBNull = false
            Me.columnsous_dossier_ID.AllowDBNull = false
        End Sub
        
        Public Function NewPonderation_JustificationRow() As Ponderation_JustificationRow
            Return CType(Me.NewRow,Ponderation_JustificationRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Ponderation_JustificationRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Ponderation_JustificationRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class Ponderation_JustificationRow
        Inherits Global.System.Data.DataRow
        
        Private tablePonderation_Justification As Ponderation_JustificationDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePonderation_Justification = CType(Me.Table,Ponderation_JustificationDataTable)
        End Sub
        
        Public Property criter_just_ID() As Integer
            Get
                Return CType(Me(Me.tablePonderation_Justification.criter_just_IDColumn),Integer)
            End Get
            Set
                Me(Me.tablePonderation_Justification.criter_just_IDColumn) = value
            End Set
        End Property
        
        Public Property sous_dossier_ID() As Integer
            Get
                Return CType(Me(Me.tablePonderation_Justification.sous_dossier_IDColumn),Integer)
            End Get
            Set
                Me(Me.tablePonderation_Justification.sous_dossier_IDColumn) = value
            End Set
        End Property
        
        Public Property Ponderation_just_texte() As String
            Get
                Try 
                    Return CType(Me(Me.tablePonderation_Justification.Ponderation_just_texteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_just_texte' dans la table 'Ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePonderation_Justification.Ponderation_just_texteColumn) = value
            End Set
        End Property
        
        Public Property Ponderation_valeur() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePonderation_Justification.Ponderation_valeurColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_valeur' dans la table 'Ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePonderation_Justification.Ponderation_valeurColumn) = value
            End Set
        End Property
        
        Public Function IsPonderation_just_texteNull() As Boolean
            Return Me.IsNull(Me.tablePonderation_Justification.Ponderation_just_texteColumn)
        End Function
        
        Public Sub SetPonderation_just_texteNull()
            Me(Me.tablePonderation_Justification.Ponderation_just_texteColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsPonderation_valeurNull() As Boolean
            Return Me.IsNull(Me.tablePonderation_Justification.Ponderation_valeurColumn)
        End Function
        
        Public Sub SetPonderation_valeurNull()
            Me(Me.tablePonderation_Justification.Ponderation_valeurColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
