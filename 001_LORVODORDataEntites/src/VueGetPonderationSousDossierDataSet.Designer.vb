Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class VueGetPonderationSousDossierDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablevueGetPonderationSousDossier As vueGetPonderationSousDossierDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property vueGetPonderationSousDossier() As vueGetPonderationSousDossierDataTable
        Get
            Return Me.tablevueGetPonderationSousDossier
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "VueGetPonderationSousDossierDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/VueGetPonderationSousDossierDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tablevueGetPonderationSousDossier = New vueGetPonderationSousDossierDataTable
        MyBase.Tables.Add(Me.tablevueGetPonderationSousDossier)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class vueGetPonderationSousDossierDataTable
        Inherits Global.System.Data.TypedTableBase(Of vueGetPonderationSousDossierRow)
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
        Private columnCritereJustificationID As Global.System.Data.DataColumn
        
        Private columncriter_titre_facteur As Global.System.Data.DataColumn
        
        Private columnCriter_titre_sous_facteur As Global.System.Data.DataColumn
        
        Private columnPonderation_valeur As Global.System.Data.DataColumn
        
        Private columnPonderation_1 As Global.System.Data.DataColumn
        
        Private columnPonderation_2 As Global.System.Data.DataColumn
        
        Private columnPonderation_3 As Global.System.Data.DataColumn
        
        Private columnPonderation_4 As Global.System.Data.DataColumn
        
        Private columnPonderation_5 As Global.System.Data.DataColumn
        
        Private columnPonderation_6 As Global.System.Data.DataColumn
        
        Private columnPonderation_7 As Global.System.Data.DataColumn
        
        Private columnMaximum As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "vueGetPonderationSousDossier"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_dossierID
            End Get
        End Property
        
        Public ReadOnly Property CritereJustificationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCritereJustificationID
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
        
        Public ReadOnly Property Ponderation_valeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_valeur
            End Get
        End Property
        
        Public ReadOnly Property Ponderation_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_1
            End Get
        End Property
        
        Public ReadOnly Property Ponderation_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_2
            End Get
        End Property
        
        Public ReadOnly Property Ponderation_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_3
            End Get
        End Property
        
        Public ReadOnly Property Ponderation_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_4
            End Get
        End Property
        
        Public ReadOnly Property Ponderation_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_5
            End Get
        End Property
        
        Public ReadOnly Property Ponderation_6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_6
            End Get
        End Property
        
        Public ReadOnly Property Ponderation_7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPonderation_7
            End Get
        End Property
        
        Public ReadOnly Property MaximumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMaximum
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As vueGetPonderationSousDossierDataTable = CType(MyBase.Clone,vueGetPonderationSousDossierDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New vueGetPonderationSousDossierDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columnCritereJustificationID = MyBase.Columns("CritereJustificationID")
            Me.columncriter_titre_facteur = MyBase.Columns("criter_titre_facteur")
            Me.columnCriter_titre_sous_facteur = MyBase.Columns("Criter_titre_sous_facteur")
            Me.columnPonderation_valeur = MyBase.Columns("Ponderation_valeur")
            Me.columnPonderation_1 = MyBase.Columns("Ponderation_1")
            Me.columnPonderation_2 = MyBase.Columns("Ponderation_2")
            Me.columnPonderation_3 = MyBase.Columns("Ponderation_3")
            Me.columnPonderation_4 = MyBase.Columns("Ponderation_4")
            Me.columnPonderation_5 = MyBase.Columns("Ponderation_5")
            Me.columnPonderation_6 = MyBase.Columns("Ponderation_6")
            Me.columnPonderation_7 = MyBase.Columns("Ponderation_7")
            Me.columnMaximum = MyBase.Columns("Maximum")
        End Sub
        
        Private Sub InitClass()
            Me.columnSous_dossierID = New Global.System.Data.DataColumn("Sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossierID)
            Me.columnCritereJustificationID = New Global.System.Data.DataColumn("CritereJustificationID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCritereJustificationID)
            Me.columncriter_titre_facteur = New Global.System.Data.DataColumn("criter_titre_facteur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncriter_titre_facteur)
            Me.columnCriter_titre_sous_facteur = New Global.System.Data.DataColumn("Criter_titre_sous_facteur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCriter_titre_sous_facteur)
            Me.columnPonderation_valeur = New Global.System.Data.DataColumn("Ponderation_valeur", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_valeur)
            Me.columnPonderation_1 = New Global.System.Data.DataColumn("Ponderation_1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_1)
            Me.columnPonderation_2 = New Global.System.Data.DataColumn("Ponderation_2", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_2)
            Me.columnPonderation_3 = New Global.System.Data.DataColumn("Ponderation_3", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_3)
            Me.columnPonderation_4 = New Global.System.Data.DataColumn("Ponderation_4", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_4)
            Me.columnPonderation_5 = New Global.System.Data.DataColumn("Ponderation_5", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_5)
            Me.columnPonderation_6 = New Global.System.Data.DataColumn("Ponderation_6", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_6)
            Me.columnPonderation_7 = New Global.System.Data.DataColumn("Ponderation_7", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPonderation_7)
            Me.columnMaximum = New Global.System.Data.DataColumn("Maximum", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMaximum)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New vueGetPonderationSousDossierRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(vueGetPonderationSousDossierRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class vueGetPonderationSousDossierRow
        Inherits Global.System.Data.DataRow
        
        Private tablevueGetPonderationSousDossier As vueGetPonderationSousDossierDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablevueGetPonderationSousDossier = CType(Me.Table,vueGetPonderationSousDossierDataTable)
        End Sub
        
        Public Property Sous_dossierID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.Sous_dossierIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_dossierID' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        Public Property CritereJustificationID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.CritereJustificationIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'CritereJustificationID' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.CritereJustificationIDColumn) = value
            End Set
        End Property
        
        Public Property criter_titre_facteur() As String
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.criter_titre_facteurColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'criter_titre_facteur' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.criter_titre_facteurColumn) = value
            End Set
        End Property
        
        Public Property Criter_titre_sous_facteur() As String
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.Criter_titre_sous_facteurColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Criter_titre_sous_facteur' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.Criter_titre_sous_facteurColumn) = value
            End Set
        End Property
        
        Public Property Ponderation_valeur() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.Ponderation_valeurColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_valeur' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.Ponderation_valeurColumn) = value
            End Set
        End Property
        
        Public Property Ponderation_1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.Ponderation_1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_1' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.Ponderation_1Column) = value
            End Set
        End Property
        
        Public Property Ponderation_2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.Ponderation_2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_2' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.Ponderation_2Column) = value
            End Set
        End Property
        
        Public Property Ponderation_3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.Ponderation_3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_3' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.Ponderation_3Column) = value
            End Set
        End Property
        
        Public Property Ponderation_4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.Ponderation_4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_4' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.Ponderation_4Column) = value
            End Set
        End Property
        
        Public Property Ponderation_5() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.Ponderation_5Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_5' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.Ponderation_5Column) = value
            End Set
        End Property
        
        Public Property Ponderation_6() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.Ponderation_6Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_6' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.Ponderation_6Column) = value
            End Set
        End Property
        
        Public Property Ponderation_7() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.Ponderation_7Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ponderation_7' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.Ponderation_7Column) = value
            End Set
        End Property
        
        Public Property Maximum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.MaximumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Maximum' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.MaximumColumn) = value
            End Set
        End Property
    End Class
End Class
