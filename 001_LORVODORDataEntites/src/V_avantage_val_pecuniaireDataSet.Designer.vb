Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_avantage_val_pecuniaireDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_avantage_val_pecuniaire As V_avantage_val_pecuniaireDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_avantage_val_pecuniaire() As V_avantage_val_pecuniaireDataTable
        Get
            Return Me.tableV_avantage_val_pecuniaire
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_avantage_val_pecuniaireDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_avantage_val_pecuniaireDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_avantage_val_pecuniaire = New V_avantage_val_pecuniaireDataTable
        MyBase.Tables.Add(Me.tableV_avantage_val_pecuniaire)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_avantage_val_pecuniaireDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_avantage_val_pecuniaireRow)
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columnavp_id As Global.System.Data.DataColumn
        
        Private columnAvp_desc As Global.System.Data.DataColumn
        
        Private columnavp_typeDonnees As Global.System.Data.DataColumn
        
        Private columnavp_valeur As Global.System.Data.DataColumn
        
        Private columnType_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_desc As Global.System.Data.DataColumn
        
        Private columnType_avntg_type_donne As Global.System.Data.DataColumn
        
        Private columnIsAutreAvantage As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_avantage_val_pecuniaire"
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
        
        Public ReadOnly Property avp_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavp_id
            End Get
        End Property
        
        Public ReadOnly Property Avp_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAvp_desc
            End Get
        End Property
        
        Public ReadOnly Property avp_typeDonneesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavp_typeDonnees
            End Get
        End Property
        
        Public ReadOnly Property avp_valeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnavp_valeur
            End Get
        End Property
        
        Public ReadOnly Property Type_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property Sous_type_avntg_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_desc
            End Get
        End Property
        
        Public ReadOnly Property Type_avntg_type_donneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnType_avntg_type_donne
            End Get
        End Property
        
        Public ReadOnly Property IsAutreAvantageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsAutreAvantage
            End Get
        End Property
        
        Default Public ReadOnly Property Item(ByVal index As Integer) As V_avantage_val_pecuniaireRow
            Get
                Return CType(Me.Rows(index),V_avantage_val_pecuniaireRow)
            End Get
        End Property
        
        Public Overloads Sub AddV_avantage_val_pecuniaireRow(ByVal row As V_avantage_val_pecuniaireRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_avantage_val_pecuniaireDataTable = CType(MyBase.Clone,V_avantage_val_pecuniaireDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_avantage_val_pecuniaireDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnavp_id = MyBase.Columns("avp_id")
            Me.columnAvp_desc = MyBase.Columns("Avp_desc")
            Me.columnavp_typeDonnees = MyBase.Columns("avp_typeDonnees")
            Me.columnavp_valeur = MyBase.Columns("avp_valeur")
            Me.columnType_avantage_id = MyBase.Columns("Type_avantage_id")
            Me.columnSous_type_avntg_desc = MyBase.Columns("Sous_type_avntg_desc")
            Me.columnType_avntg_type_donne = MyBase.Columns("Type_avntg_type_donne")
            Me.columnIsAutreAvantage = MyBase.Columns("IsAutreAvantage")
        End Sub
        
        Private Sub InitClass()
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columnavp_id = New Global.System.Data.DataColumn("avp_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavp_id)
            Me.columnAvp_desc = New Global.System.Data.DataColumn("Avp_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAvp_desc)
            Me.columnavp_typeDonnees = New Global.System.Data.DataColumn("avp_typeDonnees", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavp_typeDonnees)
            Me.columnavp_valeur = New Global.System.Data.DataColumn("avp_valeur", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnavp_valeur)
            Me.columnType_avantage_id = New Global.System.Data.DataColumn("Type_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_avantage_id)
            Me.columnSous_type_avntg_desc = New Global.System.Data.DataColumn("Sous_type_avntg_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_desc)
            Me.columnType_avntg_type_donne = New Global.System.Data.DataColumn("Type_avntg_type_donne", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_avntg_type_donne)
            Me.columnIsAutreAvantage = New Global.System.Data.DataColumn("IsAutreAvantage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsAutreAvantage)
        End Sub
        
        Public Function NewV_avantage_val_pecuniaireRow() As V_avantage_val_pecuniaireRow
            Return CType(Me.NewRow,V_avantage_val_pecuniaireRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_avantage_val_pecuniaireRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_avantage_val_pecuniaireRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_avantage_val_pecuniaireRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_avantage_val_pecuniaire As V_avantage_val_pecuniaireDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_avantage_val_pecuniaire = CType(Me.Table,V_avantage_val_pecuniaireDataTable)
        End Sub
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.Groupe_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.Sous_type_avntg_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property avp_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.avp_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'avp_id' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.avp_idColumn) = value
            End Set
        End Property
        
        Public Property Avp_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.Avp_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Avp_desc' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.Avp_descColumn) = value
            End Set
        End Property
        
        Public Property avp_typeDonnees() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.avp_typeDonneesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'avp_typeDonnees' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.avp_typeDonneesColumn) = value
            End Set
        End Property
        
        Public Property avp_valeur() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.avp_valeurColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'avp_valeur' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.avp_valeurColumn) = value
            End Set
        End Property
        
        Public Property Type_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.Type_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Type_avantage_id' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.Type_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.Sous_type_avntg_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_desc' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.Sous_type_avntg_descColumn) = value
            End Set
        End Property
        
        Public Property Type_avntg_type_donne() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.Type_avntg_type_donneColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Type_avntg_type_donne' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.Type_avntg_type_donneColumn) = value
            End Set
        End Property
        
        Public Property IsAutreAvantage() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.IsAutreAvantageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'IsAutreAvantage' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.IsAutreAvantageColumn) = value
            End Set
        End Property
        
        Public Function IsGroupe_avantage_idNull() As Boolean
            Return Me.IsNull(Me.tableV_avantage_val_pecuniaire.Groupe_avantage_idColumn)
        End Function
        
        Public Sub SetGroupe_avantage_idNull()
            Me(Me.tableV_avantage_val_pecuniaire.Groupe_avantage_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function IsAvp_descNull() As Boolean
            Return Me.IsNull(Me.tableV_avantage_val_pecuniaire.Avp_descColumn)
        End Function
        
        Public Sub SetAvp_descNull()
            Me(Me.tableV_avantage_val_pecuniaire.Avp_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        Public Function Isavp_typeDonneesNull() As Boolean
            Return Me.IsNull(Me.tableV_avantage_val_pecuniaire.avp_typeDonneesColumn)
        End Function
        
        Public Sub Setavp_typeDonneesNull()
            Me(Me.tableV_avantage_val_pecuniaire.avp_typeDonneesColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
