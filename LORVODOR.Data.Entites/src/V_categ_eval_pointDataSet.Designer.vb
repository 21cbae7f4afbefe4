Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_categ_eval_pointDataSet
    Inherits DataSet

    Private tableV_categ_eval_point As V_categ_eval_pointDataTable

    Public Sub New()
        MyBase.New
        Me.DataSetName = "V_categ_eval_pointDataSet"
        Me.Namespace = "http://tempuri.org/V_categ_eval_pointDataSet.xsd"
        Me.tableV_categ_eval_point = New V_categ_eval_pointDataTable
        MyBase.Tables.Add(Me.tableV_categ_eval_point)
    End Sub

    Public ReadOnly Property V_categ_eval_point() As V_categ_eval_pointDataTable
        Get
            Return Me.tableV_categ_eval_point
        End Get
    End Property

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_categ_eval_pointDataTable
        Inherits TypedTableBase(Of V_categ_eval_pointRow)

        Friend columncateg_num, columncateg_nom, columncateg_empl_ID, columnSous_dossierID, columnFormation, columnExperience, columnDexterite, columnImputabilite, columnCommunications, columnSupervision, columnEffortIntellectuel, columnConcentration, columnEffortPhysique, columnInconvenients, columnTotal_pointage As DataColumn

        Public Sub New()
            MyBase.New
            Me.TableName = "V_categ_eval_point"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As V_categ_eval_pointDataTable = CType(MyBase.Clone,V_categ_eval_pointDataTable)
            cln.InitVars
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New V_categ_eval_pointDataTable
        End Function

        Friend Sub InitVars()
            Me.columncateg_num = MyBase.Columns("categ_num")
            Me.columncateg_nom = MyBase.Columns("categ_nom")
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columnFormation = MyBase.Columns("Formation")
            Me.columnExperience = MyBase.Columns("Experience")
            Me.columnDexterite = MyBase.Columns("Dexterite")
            Me.columnImputabilite = MyBase.Columns("Imputabilite")
            Me.columnCommunications = MyBase.Columns("Communications")
            Me.columnSupervision = MyBase.Columns("Supervision")
            Me.columnEffortIntellectuel = MyBase.Columns("EffortIntellectuel")
            Me.columnConcentration = MyBase.Columns("Concentration")
            Me.columnEffortPhysique = MyBase.Columns("EffortPhysique")
            Me.columnInconvenients = MyBase.Columns("Inconvenients")
            Me.columnTotal_pointage = MyBase.Columns("Total_pointage")
        End Sub

        Private Sub InitClass()
            Me.columncateg_num = MyBase.Columns.Add("categ_num", GetType(Integer))
            Me.columncateg_nom = MyBase.Columns.Add("categ_nom", GetType(String))
            Me.columncateg_empl_ID = MyBase.Columns.Add("categ_empl_ID", GetType(Integer))
            Me.columnSous_dossierID = MyBase.Columns.Add("Sous_dossierID", GetType(Integer))
            Me.columnFormation = MyBase.Columns.Add("Formation", GetType(Integer))
            Me.columnExperience = MyBase.Columns.Add("Experience", GetType(Integer))
            Me.columnDexterite = MyBase.Columns.Add("Dexterite", GetType(Integer))
            Me.columnImputabilite = MyBase.Columns.Add("Imputabilite", GetType(Integer))
            Me.columnCommunications = MyBase.Columns.Add("Communications", GetType(Integer))
            Me.columnSupervision = MyBase.Columns.Add("Supervision", GetType(Integer))
            Me.columnEffortIntellectuel = MyBase.Columns.Add("EffortIntellectuel", GetType(Integer))
            Me.columnConcentration = MyBase.Columns.Add("Concentration", GetType(Integer))
            Me.columnEffortPhysique = MyBase.Columns.Add("EffortPhysique", GetType(Integer))
            Me.columnInconvenients = MyBase.Columns.Add("Inconvenients", GetType(Integer))
            Me.columnTotal_pointage = MyBase.Columns.Add("Total_pointage", GetType(Integer))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New V_categ_eval_pointRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Type
            Return GetType(V_categ_eval_pointRow)
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_categ_eval_pointRow
        Inherits DataRow

        Private tableV_categ_eval_point As V_categ_eval_pointDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_categ_eval_point = CType(Me.Table,V_categ_eval_pointDataTable)
        End Sub

        Public Property categ_num() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columncateg_num),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'categ_num' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columncateg_num) = value
            End Set
        End Property

        Public Property categ_nom() As String
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columncateg_nom),String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'categ_nom' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columncateg_nom) = value
            End Set
        End Property

        Public Property categ_empl_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columncateg_empl_ID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'categ_empl_ID' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columncateg_empl_ID) = value
            End Set
        End Property

        Public Property Sous_dossierID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnSous_dossierID),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Sous_dossierID' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnSous_dossierID) = value
            End Set
        End Property

        Public Property Formation() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnFormation),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Formation' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnFormation) = value
            End Set
        End Property

        Public Property Experience() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnExperience),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Experience' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnExperience) = value
            End Set
        End Property

        Public Property Dexterite() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnDexterite),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Dexterite' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnDexterite) = value
            End Set
        End Property

        Public Property Imputabilite() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnImputabilite),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Imputabilite' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnImputabilite) = value
            End Set
        End Property

        Public Property Communications() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnCommunications),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Communications' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnCommunications) = value
            End Set
        End Property

        Public Property Supervision() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnSupervision),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Supervision' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnSupervision) = value
            End Set
        End Property

        Public Property EffortIntellectuel() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnEffortIntellectuel),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'EffortIntellectuel' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnEffortIntellectuel) = value
            End Set
        End Property

        Public Property Concentration() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnConcentration),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Concentration' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnConcentration) = value
            End Set
        End Property

        Public Property EffortPhysique() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnEffortPhysique),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'EffortPhysique' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnEffortPhysique) = value
            End Set
        End Property

        Public Property Inconvenients() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnInconvenients),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Inconvenients' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnInconvenients) = value
            End Set
        End Property

        Public Property Total_pointage() As Integer
            Get
                Try
                    Return CType(Me(Me.tableV_categ_eval_point.columnTotal_pointage),Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("La valeur pour la colonne 'Total_pointage' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.columnTotal_pointage) = value
            End Set
        End Property
    End Class
End Class
