Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablevueCategorie_Emploi_Avantage_Sous_type_avantage As vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property vueCategorie_Emploi_Avantage_Sous_type_avantage() As vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
        Get
            Return Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage = New vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
        MyBase.Tables.Add(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
        Inherits Global.System.Data.TypedTableBase(Of vueCategorie_Emploi_Avantage_Sous_type_avantageRow)
        
        Private columnSous_type_avntg_id As Global.System.Data.DataColumn
        
        Private columnType_avantage_id As Global.System.Data.DataColumn
        
        Private columnSous_type_avntg_desc As Global.System.Data.DataColumn
        
        Private columnType_avntg_type_donne As Global.System.Data.DataColumn
        
        Private columncateg_empl_ID As Global.System.Data.DataColumn
        
        Private columnGroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columnTypeDonnee As Global.System.Data.DataColumn
        
        Private columnValeur As Global.System.Data.DataColumn
        
        Private columnDescrip As Global.System.Data.DataColumn
        
        Private columnJustification As Global.System.Data.DataColumn
        
        Private columncateg_taux_horaire As Global.System.Data.DataColumn
        
        Private columnIsSous_type_avantageAutre As Global.System.Data.DataColumn
        
        Private columnIsGroupeAvantage As Global.System.Data.DataColumn
        
        Private columnCategorie_Emploi_AvantageValeur As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "vueCategorie_Emploi_Avantage_Sous_type_avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property Sous_type_avntg_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_type_avntg_id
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
        
        Public ReadOnly Property categ_empl_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_empl_ID
            End Get
        End Property
        
        Public ReadOnly Property Groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroupe_avantage_id
            End Get
        End Property
        
        Public ReadOnly Property TypeDonneeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTypeDonnee
            End Get
        End Property
        
        Public ReadOnly Property ValeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnValeur
            End Get
        End Property
        
        Public ReadOnly Property DescripColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescrip
            End Get
        End Property
        
        Public ReadOnly Property JustificationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJustification
            End Get
        End Property
        
        Public ReadOnly Property categ_taux_horaireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_taux_horaire
            End Get
        End Property
        
        Public ReadOnly Property IsSous_type_avantageAutreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsSous_type_avantageAutre
            End Get
        End Property
        
        Public ReadOnly Property IsGroupeAvantageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsGroupeAvantage
            End Get
        End Property
        
        Public ReadOnly Property Categorie_Emploi_AvantageValeurColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCategorie_Emploi_AvantageValeur
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable = CType(MyBase.Clone,vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
        End Function
        
        Friend Sub InitVars()
            Me.columnSous_type_avntg_id = MyBase.Columns("Sous_type_avntg_id")
            Me.columnType_avantage_id = MyBase.Columns("Type_avantage_id")
            Me.columnSous_type_avntg_desc = MyBase.Columns("Sous_type_avntg_desc")
            Me.columnType_avntg_type_donne = MyBase.Columns("Type_avntg_type_donne")
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columnGroupe_avantage_id = MyBase.Columns("Groupe_avantage_id")
            Me.columnTypeDonnee = MyBase.Columns("TypeDonnee")
            Me.columnValeur = MyBase.Columns("Valeur")
            Me.columnDescrip = MyBase.Columns("Descrip")
            Me.columnJustification = MyBase.Columns("Justification")
            Me.columncateg_taux_horaire = MyBase.Columns("categ_taux_horaire")
            Me.columnIsSous_type_avantageAutre = MyBase.Columns("IsSous_type_avantageAutre")
            Me.columnIsGroupeAvantage = MyBase.Columns("IsGroupeAvantage")
            Me.columnCategorie_Emploi_AvantageValeur = MyBase.Columns("Categorie_Emploi_AvantageValeur")
        End Sub
        
        Private Sub InitClass()
            Me.columnSous_type_avntg_id = New Global.System.Data.DataColumn("Sous_type_avntg_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_id)
            Me.columnType_avantage_id = New Global.System.Data.DataColumn("Type_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_avantage_id)
            Me.columnSous_type_avntg_desc = New Global.System.Data.DataColumn("Sous_type_avntg_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_type_avntg_desc)
            Me.columnType_avntg_type_donne = New Global.System.Data.DataColumn("Type_avntg_type_donne", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnType_avntg_type_donne)
            Me.columncateg_empl_ID = New Global.System.Data.DataColumn("categ_empl_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_empl_ID)
            Me.columnGroupe_avantage_id = New Global.System.Data.DataColumn("Groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroupe_avantage_id)
            Me.columnTypeDonnee = New Global.System.Data.DataColumn("TypeDonnee", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTypeDonnee)
            Me.columnValeur = New Global.System.Data.DataColumn("Valeur", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnValeur)
            Me.columnDescrip = New Global.System.Data.DataColumn("Descrip", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescrip)
            Me.columnJustification = New Global.System.Data.DataColumn("Justification", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJustification)
            Me.columncateg_taux_horaire = New Global.System.Data.DataColumn("categ_taux_horaire", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_taux_horaire)
            Me.columnIsSous_type_avantageAutre = New Global.System.Data.DataColumn("IsSous_type_avantageAutre", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsSous_type_avantageAutre)
            Me.columnIsGroupeAvantage = New Global.System.Data.DataColumn("IsGroupeAvantage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsGroupeAvantage)
            Me.columnCategorie_Emploi_AvantageValeur = New Global.System.Data.DataColumn("Categorie_Emploi_AvantageValeur", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCategorie_Emploi_AvantageValeur)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New vueCategorie_Emploi_Avantage_Sous_type_avantageRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(vueCategorie_Emploi_Avantage_Sous_type_avantageRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class vueCategorie_Emploi_Avantage_Sous_type_avantageRow
        Inherits Global.System.Data.DataRow
        
        Private tablevueCategorie_Emploi_Avantage_Sous_type_avantage As vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage = CType(Me.Table,vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable)
        End Sub
        
        Public Property Sous_type_avntg_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Sous_type_avntg_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Sous_type_avntg_idColumn) = value
            End Set
        End Property
        
        Public Property Type_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Type_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Type_avantage_id' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Type_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property Sous_type_avntg_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Sous_type_avntg_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_desc' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Sous_type_avntg_descColumn) = value
            End Set
        End Property
        
        Public Property Type_avntg_type_donne() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Type_avntg_type_donneColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Type_avntg_type_donne' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Type_avntg_type_donneColumn) = value
            End Set
        End Property
        
        Public Property categ_empl_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.categ_empl_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_empl_ID' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.categ_empl_IDColumn) = value
            End Set
        End Property
        
        Public Property Groupe_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Groupe_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Groupe_avantage_idColumn) = value
            End Set
        End Property
        
        Public Property TypeDonnee() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.TypeDonneeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'TypeDonnee' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.TypeDonneeColumn) = value
            End Set
        End Property
        
        Public Property Valeur() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.ValeurColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Valeur' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.ValeurColumn) = value
            End Set
        End Property
        
        Public Property Descrip() As String
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.DescripColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Descrip' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.DescripColumn) = value
            End Set
        End Property
        
        Public Property Justification() As String
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.JustificationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Justification' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.JustificationColumn) = value
            End Set
        End Property
        
        Public Property categ_taux_horaire() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.categ_taux_horaireColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_taux_horaire' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.categ_taux_horaireColumn) = value
            End Set
        End Property
        
        Public Property IsSous_type_avantageAutre() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.IsSous_type_avantageAutreColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'IsSous_type_avantageAutre' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.IsSous_type_avantageAutreColumn) = value
            End Set
        End Property
        
        Public Property IsGroupeAvantage() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.IsGroupeAvantageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'IsGroupeAvantage' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.IsGroupeAvantageColumn) = value
            End Set
        End Property
        
        Public Property Categorie_Emploi_AvantageValeur() As String
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Categorie_Emploi_AvantageValeurColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Categorie_Emploi_AvantageValeur' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Categorie_Emploi_AvantageValeurColumn) = value
            End Set
        End Property
        
        Public Function IsCategorie_Emploi_AvantageValeurNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Categorie_Emploi_AvantageValeurColumn)
        End Function
        
        Public Sub SetCategorie_Emploi_AvantageValeurNull()
            Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.Categorie_Emploi_AvantageValeurColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
End Class
