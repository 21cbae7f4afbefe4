Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_ponderation_JustificationDataSet
    Inherits DataSet

    Private tableV_ponderation_Justification As V_ponderation_JustificationDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_ponderation_JustificationDataSet"
        Me.Namespace = "http://tempuri.org/V_ponderation_JustificationDataSet.xsd"
        Me.tableV_ponderation_Justification = New V_ponderation_JustificationDataTable
        MyBase.Tables.Add(Me.tableV_ponderation_Justification)
    End Sub

    Public ReadOnly Property V_ponderation_Justification() As V_ponderation_JustificationDataTable
        Get
            Return Me.tableV_ponderation_Justification
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_ponderation_JustificationDataTable
        Inherits TypedTableBase(Of V_ponderation_JustificationRow)

        Friend columncriter_just_ID, columncriter_titre_facteur, columnCriter_titre_sous_facteur, columnCriter_sous_facteur_niveau, columncriter_borne_rec_facteur, columncriter_borne_rec_sous_facteur, columnPonderation_valeur, columnsous_dossier_ID, columnPonderation_just_texte As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_ponderation_Justification"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_ponderation_JustificationDataTable = CType(MyBase.Clone,V_ponderation_JustificationDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columncriter_just_ID = MyBase.Columns.Add("criter_just_ID", GetType(Integer))
            Me.columncriter_titre_facteur = MyBase.Columns.Add("criter_titre_facteur", GetType(String))
            Me.columnCriter_titre_sous_facteur = MyBase.Columns.Add("Criter_titre_sous_facteur", GetType(String))
            Me.columnCriter_sous_facteur_niveau = MyBase.Columns.Add("Criter_sous_facteur_niveau", GetType(Integer))
            Me.columncriter_borne_rec_facteur = MyBase.Columns.Add("criter_borne_rec_facteur", GetType(String))
            Me.columncriter_borne_rec_sous_facteur = MyBase.Columns.Add("criter_borne_rec_sous_facteur", GetType(String))
            Me.columnPonderation_valeur = MyBase.Columns.Add("Ponderation_valeur", GetType(Integer))
            Me.columnsous_dossier_ID = MyBase.Columns.Add("sous_dossier_ID", GetType(Integer))
            Me.columnPonderation_just_texte = MyBase.Columns.Add("Ponderation_just_texte", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_ponderation_JustificationRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_ponderation_JustificationRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_ponderation_JustificationRow
        Inherits DataRow

        Private tableV_ponderation_Justification As V_ponderation_JustificationDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_ponderation_Justification = CType(Me.Table,V_ponderation_JustificationDataTable)
        End Sub

        Public Property criter_just_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_ponderation_Justification.columncriter_just_ID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'criter_just_ID' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.columncriter_just_ID) = value
            End Set
        End Property

        Public Property criter_titre_facteur() As String
            Get
                Try
                    Return CType(Me(Me.tableV_ponderation_Justification.columncriter_titre_facteur),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'criter_titre_facteur' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.columncriter_titre_facteur) = value
            End Set
        End Property

        Public Property Criter_titre_sous_facteur() As String
            Get
                Try
                    Return CType(Me(Me.tableV_ponderation_Justification.columnCriter_titre_sous_facteur),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Criter_titre_sous_facteur' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.columnCriter_titre_sous_facteur) = value
            End Set
        End Property

        Public Property Criter_sous_facteur_niveau() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_ponderation_Justification.columnCriter_sous_facteur_niveau),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Criter_sous_facteur_niveau' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.columnCriter_sous_facteur_niveau) = value
            End Set
        End Property

        Public Property criter_borne_rec_facteur() As String
            Get
                Try
                    Return CType(Me(Me.tableV_ponderation_Justification.columncriter_borne_rec_facteur),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'criter_borne_rec_facteur' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.columncriter_borne_rec_facteur) = value
            End Set
        End Property

        Public Property criter_borne_rec_sous_facteur() As String
            Get
                Try
                    Return CType(Me(Me.tableV_ponderation_Justification.columncriter_borne_rec_sous_facteur),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'criter_borne_rec_sous_facteur' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.columncriter_borne_rec_sous_facteur) = value
            End Set
        End Property

        Public Property Ponderation_valeur() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_ponderation_Justification.columnPonderation_valeur),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_valeur' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.columnPonderation_valeur) = value
            End Set
        End Property

        Public Property sous_dossier_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_ponderation_Justification.columnsous_dossier_ID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'sous_dossier_ID' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.columnsous_dossier_ID) = value
            End Set
        End Property

        Public Property Ponderation_just_texte() As String
            Get
                Try
                    Return CType(Me(Me.tableV_ponderation_Justification.columnPonderation_just_texte),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_just_texte' dans la table 'V_ponderation_Justification' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_ponderation_Justification.columnPonderation_just_texte) = value
            End Set
        End Property
    End Class
End Class
