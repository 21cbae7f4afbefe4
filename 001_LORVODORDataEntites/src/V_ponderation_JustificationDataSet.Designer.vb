Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_ponderation_JustificationDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_ponderation_Justification As V_ponderation_JustificationDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_ponderation_Justification() As V_ponderation_JustificationDataTable
        Get
            Return Me.tableV_ponderation_Justification
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_ponderation_JustificationDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_ponderation_JustificationDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_ponderation_Justification = New V_ponderation_JustificationDataTable
        MyBase.Tables.Add(Me.tableV_ponderation_Justification)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_ponderation_JustificationDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_ponderation_JustificationRow)
        
        Private columncriter_just_ID As Global.System.Data.DataColumn
        
        Private columncriter_titre_facteur As Global.System.Data.DataColumn
        
        Private columnCriter_titre_sous_facteur As Global.System.Data.DataColumn
        
        Private columnCriter_sous_facteur_niveau As Global.System.Data.DataColumn
        
        Private columncriter_borne_rec_facteur As Global.System.Data.DataColumn
        
        Private columncriter_borne_rec_sous_facteur As Global.System.Data.DataColumn
        
        Private columnPonderation_valeur As Global.System.Data.DataColumn
        
        Private columnsous_dossier_ID As Global.System.Data.DataColumn
        
        Private columnPonderation_just_texte As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_ponderation_Justification"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property criter_just_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_just_ID
            End Get
        End Property
        
        Public ReadOnly Property criter_titre_facteurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_titre_facteur
            End Get
        End Property
        
        Public ReadOnly Property Criter_titre_sous_facteurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCriter_titre_sous_facteur
            End Get
        End Property
        
        Public ReadOnly Property Criter_sous_facteur_niveauColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCriter_sous_facteur_niveau
            End Get
        End Property
        
        Public ReadOnly Property criter_borne_rec_facteurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_borne_rec_facteur
            End Get
        End Property
        
        Public ReadOnly Property criter_borne_rec_sous_facteurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncriter_borne_rec_sous_facteur
            End Get
        End Property
        
        Public ReadOnly Property Ponderation_valeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_valeur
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
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_ponderation_JustificationDataTable = CType(MyBase.Clone,V_ponderation_JustificationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_ponderation_JustificationDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columncriter_just_ID = MyBase.Columns("criter_just_ID")
            Me.columncriter_titre_facteur = MyBase.Columns("criter_titre_facteur")
            Me.columnCriter_titre_sous_facteur = MyBase.Columns("Criter_titre_sous_facteur")
            Me.columnCriter_sous_facteur_niveau = MyBase.Columns("Criter_sous_facteur_niveau")
            Me.columncriter_borne_rec_facteur = MyBase.Columns("criter_borne_rec_facteur")
            Me.columncriter_borne_rec_sous_facteur = MyBase.Columns("criter_borne_rec_sous_facteur")
            Me.columnPonderation_valeur = MyBase.Columns("Ponderation_valeur")
            Me.columnsous_dossier_ID = MyBase.Columns("sous_dossier_ID")
            Me.columnPonderation_just_texte = MyBase.Columns("Ponderation_just_texte")
        End Sub
        
        Private Sub InitClass()
            Me.columncriter_just_ID = New Global.System.Data.DataColumn("criter_just_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_just_ID)
            Me.columncriter_titre_facteur = New Global.System.Data.DataColumn("criter_titre_facteur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_titre_facteur)
            Me.columnCriter_titre_sous_facteur = New Global.System.Data.DataColumn("Criter_titre_sous_facteur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCriter_titre_sous_facteur)
            Me.columnCriter_sous_facteur_niveau = New Global.System.Data.DataColumn("Criter_sous_facteur_niveau", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCriter_sous_facteur_niveau)
            Me.columncriter_borne_rec_facteur = New Global.System.Data.DataColumn("criter_borne_rec_facteur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_borne_rec_facteur)
            Me.columncriter_borne_rec_sous_facteur = New Global.System.Data.DataColumn("criter_borne_rec_sous_facteur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_borne_rec_sous_facteur)
            Me.columnPonderation_valeur = New Global.System.Data.DataColumn("Ponderation_valeur", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_valeur)
            Me.columnsous_dossier_ID = New Global.System.Data.DataColumn("sous_dossier_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsous_dossier_ID)
            Me.columnPonderation_just_texte = New Global.System.Data.DataColumn("Ponderation_just_texte", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_just_texte)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_ponderation_JustificationRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_ponderation_JustificationRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_ponderation_JustificationRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_ponderation_Justification As V_ponderation_JustificationDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_ponderation_Justification = CType(Me.Table,V_ponderation_JustificationDataTable)
        End Sub
        
        Public Property criter_just_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_ponderation_Justification.criter_just_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'criter_just_ID' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.criter_just_IDColumn) = value
            End Set
        End Property
        
        Public Property criter_titre_facteur() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_ponderation_Justification.criter_titre_facteurColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'criter_titre_facteur' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.criter_titre_facteurColumn) = value
            End Set
        End Property
        
        Public Property Criter_titre_sous_facteur() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_ponderation_Justification.Criter_titre_sous_facteurColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Criter_titre_sous_facteur' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.Criter_titre_sous_facteurColumn) = value
            End Set
        End Property
        
        Public Property Criter_sous_facteur_niveau() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_ponderation_Justification.Criter_sous_facteur_niveauColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Criter_sous_facteur_niveau' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.Criter_sous_facteur_niveauColumn) = value
            End Set
        End Property
        
        Public Property criter_borne_rec_facteur() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_ponderation_Justification.criter_borne_rec_facteurColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'criter_borne_rec_facteur' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.criter_borne_rec_facteurColumn) = value
            End Set
        End Property
        
        Public Property criter_borne_rec_sous_facteur() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_ponderation_Justification.criter_borne_rec_sous_facteurColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'criter_borne_rec_sous_facteur' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.criter_borne_rec_sous_facteurColumn) = value
            End Set
        End Property
        
        Public Property Ponderation_valeur() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_ponderation_Justification.Ponderation_valeurColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_valeur' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.Ponderation_valeurColumn) = value
            End Set
        End Property
        
        Public Property sous_dossier_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_ponderation_Justification.sous_dossier_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sous_dossier_ID' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.sous_dossier_IDColumn) = value
            End Set
        End Property
        
        Public Property Ponderation_just_texte() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_ponderation_Justification.Ponderation_just_texteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_just_texte' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.Ponderation_just_texteColumn) = value
            End Set
        End Property
    End Class
End Class
