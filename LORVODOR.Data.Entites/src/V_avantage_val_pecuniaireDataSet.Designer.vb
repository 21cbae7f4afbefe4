Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_avantage_val_pecuniaireDataSet
    Inherits DataSet

    Private tableV_avantage_val_pecuniaire As V_avantage_val_pecuniaireDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_avantage_val_pecuniaireDataSet"
        Me.Namespace = "http://tempuri.org/V_avantage_val_pecuniaireDataSet.xsd"
        Me.tableV_avantage_val_pecuniaire = New V_avantage_val_pecuniaireDataTable
        MyBase.Tables.Add(Me.tableV_avantage_val_pecuniaire)
    End Sub

    Public ReadOnly Property V_avantage_val_pecuniaire() As V_avantage_val_pecuniaireDataTable
        Get
            Return Me.tableV_avantage_val_pecuniaire
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_avantage_val_pecuniaireDataTable
        Inherits TypedTableBase(Of V_avantage_val_pecuniaireRow)

        Friend columnGroupe_avantage_id, columnSous_type_avntg_id, columnavp_id, columnAvp_desc, columnavp_typeDonnees, columnavp_valeur, columnType_avantage_id, columnSous_type_avntg_desc, columnType_avntg_type_donne, columnIsAutreAvantage As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_avantage_val_pecuniaire"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As V_avantage_val_pecuniaireRow
            Get
                Return CType(Me.Rows(index),V_avantage_val_pecuniaireRow)
            End Get
        End Property

        Public Function NewV_avantage_val_pecuniaireRow() As V_avantage_val_pecuniaireRow
            Return CType(Me.NewRow,V_avantage_val_pecuniaireRow)
        End Function

        Public Sub AddV_avantage_val_pecuniaireRow(ByVal row As V_avantage_val_pecuniaireRow)
            Me.Rows.Add(row)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_avantage_val_pecuniaireDataTable = CType(MyBase.Clone,V_avantage_val_pecuniaireDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnGroupe_avantage_id = MyBase.Columns.Add("Groupe_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_id = MyBase.Columns.Add("Sous_type_avntg_id", GetType(Integer))
            Me.columnavp_id = MyBase.Columns.Add("avp_id", GetType(Integer))
            Me.columnAvp_desc = MyBase.Columns.Add("Avp_desc", GetType(String))
            Me.columnavp_typeDonnees = MyBase.Columns.Add("avp_typeDonnees", GetType(Integer))
            Me.columnavp_valeur = MyBase.Columns.Add("avp_valeur", GetType(Decimal))
            Me.columnType_avantage_id = MyBase.Columns.Add("Type_avantage_id", GetType(Integer))
            Me.columnSous_type_avntg_desc = MyBase.Columns.Add("Sous_type_avntg_desc", GetType(String))
            Me.columnType_avntg_type_donne = MyBase.Columns.Add("Type_avntg_type_donne", GetType(Integer))
            Me.columnIsAutreAvantage = MyBase.Columns.Add("IsAutreAvantage", GetType(Integer))
            Me.columnavp_id.AutoIncrement = true
            Me.columnavp_id.AutoIncrementSeed = -1
            Me.columnavp_id.AutoIncrementStep = -1
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_avantage_val_pecuniaireRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_avantage_val_pecuniaireRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_avantage_val_pecuniaireRow
        Inherits DataRow

        Private tableV_avantage_val_pecuniaire As V_avantage_val_pecuniaireDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_avantage_val_pecuniaire = CType(Me.Table,V_avantage_val_pecuniaireDataTable)
        End Sub

        Public Property Groupe_avantage_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.columnGroupe_avantage_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Groupe_avantage_id' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.columnGroupe_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.columnSous_type_avntg_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_id' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.columnSous_type_avntg_id) = value
            End Set
        End Property

        Public Property avp_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.columnavp_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'avp_id' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.columnavp_id) = value
            End Set
        End Property

        Public Property Avp_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.columnAvp_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Avp_desc' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.columnAvp_desc) = value
            End Set
        End Property

        Public Property avp_typeDonnees() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.columnavp_typeDonnees),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'avp_typeDonnees' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.columnavp_typeDonnees) = value
            End Set
        End Property

        Public Property avp_valeur() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.columnavp_valeur),Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'avp_valeur' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.columnavp_valeur) = value
            End Set
        End Property

        Public Property Type_avantage_id() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.columnType_avantage_id),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Type_avantage_id' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.columnType_avantage_id) = value
            End Set
        End Property

        Public Property Sous_type_avntg_desc() As String
            Get
                Try
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.columnSous_type_avntg_desc),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_type_avntg_desc' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.columnSous_type_avntg_desc) = value
            End Set
        End Property

        Public Property Type_avntg_type_donne() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.columnType_avntg_type_donne),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Type_avntg_type_donne' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.columnType_avntg_type_donne) = value
            End Set
        End Property

        Public Property IsAutreAvantage() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_avantage_val_pecuniaire.columnIsAutreAvantage),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'IsAutreAvantage' dans la table 'V_avantage_val_pecuniaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_avantage_val_pecuniaire.columnIsAutreAvantage) = value
            End Set
        End Property

        Public Function IsGroupe_avantage_idNull() As Boolean
            Return Me.IsNull(Me.tableV_avantage_val_pecuniaire.columnGroupe_avantage_id)
        End Function

        Public Sub SetGroupe_avantage_idNull()
            Me(Me.tableV_avantage_val_pecuniaire.columnGroupe_avantage_id) = Convert.DBNull
        End Sub

        Public Function IsAvp_descNull() As Boolean
            Return Me.IsNull(Me.tableV_avantage_val_pecuniaire.columnAvp_desc)
        End Function

        Public Sub SetAvp_descNull()
            Me(Me.tableV_avantage_val_pecuniaire.columnAvp_desc) = Convert.DBNull
        End Sub

        Public Function Isavp_typeDonneesNull() As Boolean
            Return Me.IsNull(Me.tableV_avantage_val_pecuniaire.columnavp_typeDonnees)
        End Function

        Public Sub Setavp_typeDonneesNull()
            Me(Me.tableV_avantage_val_pecuniaire.columnavp_typeDonnees) = Convert.DBNull
        End Sub
    End Class
End Class
