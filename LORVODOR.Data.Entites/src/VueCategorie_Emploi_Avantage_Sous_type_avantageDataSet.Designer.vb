Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet
    Inherits DataSet

    Private tablevueCategorie_Emploi_Avantage_Sous_type_avantage As vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet"
        Me.Namespace = "http://tempuri.org/VueCategorie_Emploi_Avantage_Sous_type_avantageDataSet.xsd"
        Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage = New vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
        MyBase.Tables.Add(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage)
    End Sub

    Public ReadOnly Property vueCategorie_Emploi_Avantage_Sous_type_avantage() As vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
        Get
            Return Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable
        Inherits TypedTableBase(Of vueCategorie_Emploi_Avantage_Sous_type_avantageRow)

        Friend columnSous_type_avntg_id, columnType_avantage_id, columnSous_type_avntg_desc, columnType_avntg_type_donne, columncateg_empl_ID, columnGroupe_avantage_id, columnTypeDonnee, columnValeur, columnDescrip, columnJustification, columncateg_taux_horaire, columnIsSous_type_avantageAutre, columnIsGroupeAvantage, columnCategorie_Emploi_AvantageValeur As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "vueCategorie_Emploi_Avantage_Sous_type_avantage"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable = CType(MyBase.Clone,vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnType_avantage_id = MyBase.Columns.Add("Type_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_desc = MyBase.Columns.Add("Sous_type_avntg_desc", GetType(String))
            Me.columnType_avntg_type_donne = MyBase.Columns.Add("Type_avntg_type_donne", GetType(Integer))
            Me.columncateg_empl_ID = MyBase.Columns.Add("categ_empl_ID", GetType(Integer))
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnTypeDonnee = MyBase.Columns.Add("TypeDonnee", GetType(Integer))
            Me.columnValeur = MyBase.Columns.Add("Valeur", GetType(Decimal))
            Me.columnDescrip = MyBase.Columns.Add("Descrip", GetType(String))
            Me.columnJustification = MyBase.Columns.Add("Justification", GetType(String))
            Me.columncateg_taux_horaire = MyBase.Columns.Add("categ_taux_horaire", GetType(Decimal))
            Me.columnIsSous_type_avantageAutre = MyBase.Columns.Add("IsSous_type_avantageAutre", GetType(Integer))
            Me.columnIsGroupeAvantage = MyBase.Columns.Add("IsGroupeAvantage", GetType(Integer))
            Me.columnCategorie_Emploi_AvantageValeur = MyBase.Columns.Add("Categorie_Emploi_AvantageValeur", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New vueCategorie_Emploi_Avantage_Sous_type_avantageRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(vueCategorie_Emploi_Avantage_Sous_type_avantageRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class vueCategorie_Emploi_Avantage_Sous_type_avantageRow
        Inherits DataRow

        Private tablevueCategorie_Emploi_Avantage_Sous_type_avantage As vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage = CType(Me.Table,vueCategorie_Emploi_Avantage_Sous_type_avantageDataTable)
        End Sub

        Public Property Sous_type_avntg_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnSous_type_avntg_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property Type_avantage_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnType_avantage_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Type_avantage_id' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnType_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_desc() As String
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnSous_type_avntg_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_desc' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnSous_type_avntg_desc) = value
            End Set
        End Property

        Public Property Type_avntg_type_donne() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnType_avntg_type_donne),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Type_avntg_type_donne' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnType_avntg_type_donne) = value
            End Set
        End Property

        Public Property categ_empl_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columncateg_empl_ID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'categ_empl_ID' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columncateg_empl_ID) = value
            End Set
        End Property

        Public Property Groupe_avantage_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnGroupe_avantage_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property TypeDonnee() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnTypeDonnee),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'TypeDonnee' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnTypeDonnee) = value
            End Set
        End Property

        Public Property Valeur() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnValeur),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Valeur' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnValeur) = value
            End Set
        End Property

        Public Property Descrip() As String
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnDescrip),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Descrip' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnDescrip) = value
            End Set
        End Property

        Public Property Justification() As String
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnJustification),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Justification' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnJustification) = value
            End Set
        End Property

        Public Property categ_taux_horaire() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columncateg_taux_horaire),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'categ_taux_horaire' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columncateg_taux_horaire) = value
            End Set
        End Property

        Public Property IsSous_type_avantageAutre() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnIsSous_type_avantageAutre),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'IsSous_type_avantageAutre' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnIsSous_type_avantageAutre) = value
            End Set
        End Property

        Public Property IsGroupeAvantage() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnIsGroupeAvantage),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'IsGroupeAvantage' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnIsGroupeAvantage) = value
            End Set
        End Property

        Public Property Categorie_Emploi_AvantageValeur() As String
            Get
                Try
                    Return CType(Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnCategorie_Emploi_AvantageValeur),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Categorie_Emploi_AvantageValeur' dans la table 'vueCategorie_Emploi_Avantage_Sous_type_avantage' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnCategorie_Emploi_AvantageValeur) = value
            End Set
        End Property

        Public Function IsCategorie_Emploi_AvantageValeurNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnCategorie_Emploi_AvantageValeur)
        End Function

        Public Sub SetCategorie_Emploi_AvantageValeurNull()
            Me(Me.tablevueCategorie_Emploi_Avantage_Sous_type_avantage.columnCategorie_Emploi_AvantageValeur) = Convert.DBNull
        End Sub
    End Class
End Class
