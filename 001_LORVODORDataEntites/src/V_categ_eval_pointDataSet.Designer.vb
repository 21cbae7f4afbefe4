Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
Public Class V_categ_eval_pointDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_categ_eval_point As V_categ_eval_pointDataTable
    
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    Public ReadOnly Property V_categ_eval_point() As V_categ_eval_pointDataTable
        Get
            Return Me.tableV_categ_eval_point
        End Get
    End Property
    
    Private Sub InitClass()
        Me.DataSetName = "V_categ_eval_pointDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_categ_eval_pointDataSet.xsd"
        Me.EnforceConstraints = true
        Me.tableV_categ_eval_point = New V_categ_eval_pointDataTable
        MyBase.Tables.Add(Me.tableV_categ_eval_point)
    End Sub
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    Public Class V_categ_eval_pointDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_categ_eval_pointRow)
        
        Private columncateg_num As Global.System.Data.DataColumn
        
        Private columncateg_nom As Global.System.Data.DataColumn
        
        Private columncateg_empl_ID As Global.System.Data.DataColumn
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
        Private columnFormation As Global.System.Data.DataColumn
        
        Private columnExperience As Global.System.Data.DataColumn
        
        Private columnDexterite As Global.System.Data.DataColumn
        
        Private columnImputabilite As Global.System.Data.DataColumn
        
        Private columnCommunications As Global.System.Data.DataColumn
        
        Private columnSupervision As Global.System.Data.DataColumn
        
        Private columnEffortIntellectuel As Global.System.Data.DataColumn
        
        Private columnConcentration As Global.System.Data.DataColumn
        
        Private columnEffortPhysique As Global.System.Data.DataColumn
        
        Private columnInconvenients As Global.System.Data.DataColumn
        
        Private columnTotal_pointage As Global.System.Data.DataColumn
        
        Public Sub New()
            MyBase.New
            Me.TableName = "V_categ_eval_point"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        Public ReadOnly Property categ_numColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_num
            End Get
        End Property
        
        Public ReadOnly Property categ_nomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_nom
            End Get
        End Property
        
        Public ReadOnly Property categ_empl_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_empl_ID
            End Get
        End Property
        
        Public ReadOnly Property Sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_dossierID
            End Get
        End Property
        
        Public ReadOnly Property FormationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormation
            End Get
        End Property
        
        Public ReadOnly Property ExperienceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExperience
            End Get
        End Property
        
        Public ReadOnly Property DexteriteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDexterite
            End Get
        End Property
        
        Public ReadOnly Property ImputabiliteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImputabilite
            End Get
        End Property
        
        Public ReadOnly Property CommunicationsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommunications
            End Get
        End Property
        
        Public ReadOnly Property SupervisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupervision
            End Get
        End Property
        
        Public ReadOnly Property EffortIntellectuelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEffortIntellectuel
            End Get
        End Property
        
        Public ReadOnly Property ConcentrationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConcentration
            End Get
        End Property
        
        Public ReadOnly Property EffortPhysiqueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEffortPhysique
            End Get
        End Property
        
        Public ReadOnly Property InconvenientsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInconvenients
            End Get
        End Property
        
        Public ReadOnly Property Total_pointageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTotal_pointage
            End Get
        End Property
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_categ_eval_pointDataTable = CType(MyBase.Clone,V_categ_eval_pointDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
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
            Me.columncateg_num = New Global.System.Data.DataColumn("categ_num", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_num)
            Me.columncateg_nom = New Global.System.Data.DataColumn("categ_nom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_nom)
            Me.columncateg_empl_ID = New Global.System.Data.DataColumn("categ_empl_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_empl_ID)
            Me.columnSous_dossierID = New Global.System.Data.DataColumn("Sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossierID)
            Me.columnFormation = New Global.System.Data.DataColumn("Formation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormation)
            Me.columnExperience = New Global.System.Data.DataColumn("Experience", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExperience)
            Me.columnDexterite = New Global.System.Data.DataColumn("Dexterite", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDexterite)
            Me.columnImputabilite = New Global.System.Data.DataColumn("Imputabilite", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImputabilite)
            Me.columnCommunications = New Global.System.Data.DataColumn("Communications", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommunications)
            Me.columnSupervision = New Global.System.Data.DataColumn("Supervision", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupervision)
            Me.columnEffortIntellectuel = New Global.System.Data.DataColumn("EffortIntellectuel", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEffortIntellectuel)
            Me.columnConcentration = New Global.System.Data.DataColumn("Concentration", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConcentration)
            Me.columnEffortPhysique = New Global.System.Data.DataColumn("EffortPhysique", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEffortPhysique)
            Me.columnInconvenients = New Global.System.Data.DataColumn("Inconvenients", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInconvenients)
            Me.columnTotal_pointage = New Global.System.Data.DataColumn("Total_pointage", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTotal_pointage)
        End Sub
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_categ_eval_pointRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_categ_eval_pointRow)
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_categ_eval_pointRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_categ_eval_point As V_categ_eval_pointDataTable
        
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_categ_eval_point = CType(Me.Table,V_categ_eval_pointDataTable)
        End Sub
        
        Public Property categ_num() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.categ_numColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_num' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.categ_numColumn) = value
            End Set
        End Property
        
        Public Property categ_nom() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.categ_nomColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_nom' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.categ_nomColumn) = value
            End Set
        End Property
        
        Public Property categ_empl_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.categ_empl_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_empl_ID' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.categ_empl_IDColumn) = value
            End Set
        End Property
        
        Public Property Sous_dossierID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.Sous_dossierIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sous_dossierID' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        Public Property Formation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.FormationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Formation' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.FormationColumn) = value
            End Set
        End Property
        
        Public Property Experience() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.ExperienceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Experience' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.ExperienceColumn) = value
            End Set
        End Property
        
        Public Property Dexterite() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.DexteriteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Dexterite' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.DexteriteColumn) = value
            End Set
        End Property
        
        Public Property Imputabilite() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.ImputabiliteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Imputabilite' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.ImputabiliteColumn) = value
            End Set
        End Property
        
        Public Property Communications() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.CommunicationsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Communications' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.CommunicationsColumn) = value
            End Set
        End Property
        
        Public Property Supervision() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.SupervisionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Supervision' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.SupervisionColumn) = value
            End Set
        End Property
        
        Public Property EffortIntellectuel() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.EffortIntellectuelColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'EffortIntellectuel' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.EffortIntellectuelColumn) = value
            End Set
        End Property
        
        Public Property Concentration() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.ConcentrationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Concentration' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.ConcentrationColumn) = value
            End Set
        End Property
        
        Public Property EffortPhysique() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.EffortPhysiqueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'EffortPhysique' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.EffortPhysiqueColumn) = value
            End Set
        End Property
        
        Public Property Inconvenients() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.InconvenientsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Inconvenients' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.InconvenientsColumn) = value
            End Set
        End Property
        
        Public Property Total_pointage() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_eval_point.Total_pointageColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Total_pointage' dans la table 'V_categ_eval_point' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_eval_point.Total_pointageColumn) = value
            End Set
        End Property
    End Class
End Class
