Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class VueGetPonderationSousDossierDataSet
    Inherits DataSet

    Private tablevueGetPonderationSousDossier As vueGetPonderationSousDossierDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "VueGetPonderationSousDossierDataSet"
        Me.Namespace = "http://tempuri.org/VueGetPonderationSousDossierDataSet.xsd"
        Me.tablevueGetPonderationSousDossier = New vueGetPonderationSousDossierDataTable
        MyBase.Tables.Add(Me.tablevueGetPonderationSousDossier)
    End Sub

    Public ReadOnly Property vueGetPonderationSousDossier() As vueGetPonderationSousDossierDataTable
        Get
            Return Me.tablevueGetPonderationSousDossier
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class vueGetPonderationSousDossierDataTable
        Inherits TypedTableBase(Of vueGetPonderationSousDossierRow)

        Friend columnSous_dossierID, columnCritereJustificationID, columncriter_titre_facteur, columnCriter_titre_sous_facteur, columnPonderation_valeur, columnPonderation_1, columnPonderation_2, columnPonderation_3, columnPonderation_4, columnPonderation_5, columnPonderation_6, columnPonderation_7, columnMaximum As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "vueGetPonderationSousDossier"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As vueGetPonderationSousDossierDataTable = CType(MyBase.Clone,vueGetPonderationSousDossierDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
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
            Me.columnSous_dossierID = MyBase.Columns.Add("Sous_dossierID", GetType(Integer))
            Me.columnCritereJustificationID = MyBase.Columns.Add("CritereJustificationID", GetType(Integer))
            Me.columncriter_titre_facteur = MyBase.Columns.Add("criter_titre_facteur", GetType(String))
            Me.columnCriter_titre_sous_facteur = MyBase.Columns.Add("Criter_titre_sous_facteur", GetType(String))
            Me.columnPonderation_valeur = MyBase.Columns.Add("Ponderation_valeur", GetType(Integer))
            Me.columnPonderation_1 = MyBase.Columns.Add("Ponderation_1", GetType(Integer))
            Me.columnPonderation_2 = MyBase.Columns.Add("Ponderation_2", GetType(Integer))
            Me.columnPonderation_3 = MyBase.Columns.Add("Ponderation_3", GetType(Integer))
            Me.columnPonderation_4 = MyBase.Columns.Add("Ponderation_4", GetType(Integer))
            Me.columnPonderation_5 = MyBase.Columns.Add("Ponderation_5", GetType(Integer))
            Me.columnPonderation_6 = MyBase.Columns.Add("Ponderation_6", GetType(Integer))
            Me.columnPonderation_7 = MyBase.Columns.Add("Ponderation_7", GetType(Integer))
            Me.columnMaximum = MyBase.Columns.Add("Maximum", GetType(Integer))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New vueGetPonderationSousDossierRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(vueGetPonderationSousDossierRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class vueGetPonderationSousDossierRow
        Inherits DataRow

        Private tablevueGetPonderationSousDossier As vueGetPonderationSousDossierDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablevueGetPonderationSousDossier = CType(Me.Table,vueGetPonderationSousDossierDataTable)
        End Sub

        Public Property Sous_dossierID() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnSous_dossierID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_dossierID' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnSous_dossierID) = value
            End Set
        End Property

        Public Property CritereJustificationID() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnCritereJustificationID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'CritereJustificationID' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnCritereJustificationID) = value
            End Set
        End Property

        Public Property criter_titre_facteur() As String
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columncriter_titre_facteur),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'criter_titre_facteur' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columncriter_titre_facteur) = value
            End Set
        End Property

        Public Property Criter_titre_sous_facteur() As String
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnCriter_titre_sous_facteur),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Criter_titre_sous_facteur' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnCriter_titre_sous_facteur) = value
            End Set
        End Property

        Public Property Ponderation_valeur() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnPonderation_valeur),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_valeur' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnPonderation_valeur) = value
            End Set
        End Property

        Public Property Ponderation_1() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnPonderation_1),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_1' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnPonderation_1) = value
            End Set
        End Property

        Public Property Ponderation_2() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnPonderation_2),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_2' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnPonderation_2) = value
            End Set
        End Property

        Public Property Ponderation_3() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnPonderation_3),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_3' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnPonderation_3) = value
            End Set
        End Property

        Public Property Ponderation_4() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnPonderation_4),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_4' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnPonderation_4) = value
            End Set
        End Property

        Public Property Ponderation_5() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnPonderation_5),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_5' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnPonderation_5) = value
            End Set
        End Property

        Public Property Ponderation_6() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnPonderation_6),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_6' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnPonderation_6) = value
            End Set
        End Property

        Public Property Ponderation_7() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnPonderation_7),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Ponderation_7' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnPonderation_7) = value
            End Set
        End Property

        Public Property Maximum() As Integer
            Get
                Try
                    Return CType(Me(Me.tablevueGetPonderationSousDossier.columnMaximum),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Maximum' dans la table 'vueGetPonderationSousDossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueGetPonderationSousDossier.columnMaximum) = value
            End Set
        End Property
    End Class
End Class
