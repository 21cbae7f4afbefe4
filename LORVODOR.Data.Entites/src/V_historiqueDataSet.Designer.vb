Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("V_historiqueDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class V_historiqueDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_historique As V_historiqueDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("V_historique")) Is Nothing) Then
                MyBase.Tables.Add(New V_historiqueDataTable(ds.Tables("V_historique")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property V_historique() As V_historiqueDataTable
        Get
            Return Me.tableV_historique
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As V_historiqueDataSet = CType(MyBase.Clone,V_historiqueDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("V_historique")) Is Nothing) Then
                MyBase.Tables.Add(New V_historiqueDataTable(ds.Tables("V_historique")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableV_historique = CType(MyBase.Tables("V_historique"),V_historiqueDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_historique) Is Nothing) Then
                Me.tableV_historique.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "V_historiqueDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_historiqueDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableV_historique = New V_historiqueDataTable()
        MyBase.Tables.Add(Me.tableV_historique)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_historique() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As V_historiqueDataSet = New V_historiqueDataSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub V_historiqueRowChangeEventHandler(ByVal sender As Object, ByVal e As V_historiqueRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class V_historiqueDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_historiqueRow)
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
        Private columnDossierID As Global.System.Data.DataColumn
        
        Private columnsdoss_date_effective As Global.System.Data.DataColumn
        
        Private columnsdoss_type As Global.System.Data.DataColumn
        
        Private columnsdoss_taille_entreprise As Global.System.Data.DataColumn
        
        Private columnsdoss_date_delai_real As Global.System.Data.DataColumn
        
        Private columnsdoss_mode_evaluation As Global.System.Data.DataColumn
        
        Private columnsdoss_methode_estimation As Global.System.Data.DataColumn
        
        Private columnsdoss_date_premier_versement As Global.System.Data.DataColumn
        
        Private columnsdoss_mode_versement As Global.System.Data.DataColumn
        
        Private columnsdoss_date_avis_affich As Global.System.Data.DataColumn
        
        Private columnsdoss_moyens_avis_affich As Global.System.Data.DataColumn
        
        Private columnsdoss_emis_avis_affich As Global.System.Data.DataColumn
        
        Private columnsdoss_date_affich As Global.System.Data.DataColumn
        
        Private columnsdoss_date_nouv_affich As Global.System.Data.DataColumn
        
        Private columnsdoss_repond_affich As Global.System.Data.DataColumn
        
        Private columnsdoss_modif_nouv_affich As Global.System.Data.DataColumn
        
        Private columnsdoss_precis_modif_nouv_affich As Global.System.Data.DataColumn
        
        Private columnsdoss_description_affich_10_49 As Global.System.Data.DataColumn
        
        Private columnsdoss_description_affich_prog As Global.System.Data.DataColumn
        
        Private columnsdoss_description_affich_prog_autre As Global.System.Data.DataColumn
        
        Private columnsdoss_maintien_realise_par As Global.System.Data.DataColumn
        
        Private columnsdoss_description_affich_maintien As Global.System.Data.DataColumn
        
        Private columnsdoss_maintien_affich_liste As Global.System.Data.DataColumn
        
        Private columnsdoss_date_donnee As Global.System.Data.DataColumn
        
        Private columnSdoss_nbr_membre_comite As Global.System.Data.DataColumn
        
        Private columnSdoss_presence_assoc As Global.System.Data.DataColumn
        
        Private columnSdoss_modif_étapes As Global.System.Data.DataColumn
        
        Private columnSdoss_precision_modif_etape As Global.System.Data.DataColumn
        
        Private columnSdoss_nom_assoc_accredite As Global.System.Data.DataColumn
        
        Private columnDateCourant As Global.System.Data.DataColumn
        
        Private columnOrdre As Global.System.Data.DataColumn
        
        Private columnTYP_AFFICHAGE As Global.System.Data.DataColumn
        
        Private columnNOM_EVENEMENT As Global.System.Data.DataColumn
        
        Private columnDATE_AFFICHAGE As Global.System.Data.DataColumn
        
        Private columnDELAI_REALISE As Global.System.Data.DataColumn
        
        Private columnordre2 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "V_historique"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_dossierID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDossierID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_date_effectiveColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_date_effective
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_typeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_type
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_taille_entrepriseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_taille_entreprise
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_date_delai_realColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_date_delai_real
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_mode_evaluationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_mode_evaluation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_methode_estimationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_methode_estimation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_date_premier_versementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_date_premier_versement
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_mode_versementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_mode_versement
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_date_avis_affichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_date_avis_affich
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_moyens_avis_affichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_moyens_avis_affich
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_emis_avis_affichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_emis_avis_affich
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_date_affichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_date_affich
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_date_nouv_affichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_date_nouv_affich
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_repond_affichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_repond_affich
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_modif_nouv_affichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_modif_nouv_affich
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_precis_modif_nouv_affichColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_precis_modif_nouv_affich
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_description_affich_10_49Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_description_affich_10_49
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_description_affich_progColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_description_affich_prog
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_description_affich_prog_autreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_description_affich_prog_autre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_maintien_realise_parColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_maintien_realise_par
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_description_affich_maintienColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_description_affich_maintien
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_maintien_affich_listeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_maintien_affich_liste
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_date_donneeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_date_donnee
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Sdoss_nbr_membre_comiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSdoss_nbr_membre_comite
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Sdoss_presence_assocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSdoss_presence_assoc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Sdoss_modif_étapesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSdoss_modif_étapes
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Sdoss_precision_modif_etapeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSdoss_precision_modif_etape
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Sdoss_nom_assoc_accrediteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSdoss_nom_assoc_accredite
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DateCourantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDateCourant
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property OrdreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrdre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property TYP_AFFICHAGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYP_AFFICHAGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property NOM_EVENEMENTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNOM_EVENEMENT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DATE_AFFICHAGEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDATE_AFFICHAGE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property DELAI_REALISEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDELAI_REALISE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ordre2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnordre2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_historiqueRow
            Get
                Return CType(Me.Rows(index),V_historiqueRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_historiqueRowChanging As V_historiqueRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_historiqueRowChanged As V_historiqueRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_historiqueRowDeleting As V_historiqueRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_historiqueRowDeleted As V_historiqueRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddV_historiqueRow(ByVal row As V_historiqueRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddV_historiqueRow( _
                    ByVal Sous_dossierID As Integer,  _
                    ByVal DossierID As Integer,  _
                    ByVal sdoss_date_effective As Date,  _
                    ByVal sdoss_type As String,  _
                    ByVal sdoss_taille_entreprise As Integer,  _
                    ByVal sdoss_date_delai_real As Date,  _
                    ByVal sdoss_mode_evaluation As Integer,  _
                    ByVal sdoss_methode_estimation As Integer,  _
                    ByVal sdoss_date_premier_versement As Date,  _
                    ByVal sdoss_mode_versement As String,  _
                    ByVal sdoss_date_avis_affich As Date,  _
                    ByVal sdoss_moyens_avis_affich As String,  _
                    ByVal sdoss_emis_avis_affich As Boolean,  _
                    ByVal sdoss_date_affich As Date,  _
                    ByVal sdoss_date_nouv_affich As Date,  _
                    ByVal sdoss_repond_affich As String,  _
                    ByVal sdoss_modif_nouv_affich As Boolean,  _
                    ByVal sdoss_precis_modif_nouv_affich As String,  _
                    ByVal sdoss_description_affich_10_49 As String,  _
                    ByVal sdoss_description_affich_prog As String,  _
                    ByVal sdoss_description_affich_prog_autre As String,  _
                    ByVal sdoss_maintien_realise_par As Integer,  _
                    ByVal sdoss_description_affich_maintien As String,  _
                    ByVal sdoss_maintien_affich_liste As String,  _
                    ByVal sdoss_date_donnee As Date,  _
                    ByVal Sdoss_nbr_membre_comite As Integer,  _
                    ByVal Sdoss_presence_assoc As Boolean,  _
                    ByVal Sdoss_modif_étapes As Boolean,  _
                    ByVal Sdoss_precision_modif_etape As String,  _
                    ByVal Sdoss_nom_assoc_accredite As String,  _
                    ByVal DateCourant As Date,  _
                    ByVal Ordre As String,  _
                    ByVal TYP_AFFICHAGE As String,  _
                    ByVal NOM_EVENEMENT As String,  _
                    ByVal DATE_AFFICHAGE As Date,  _
                    ByVal DELAI_REALISE As Date,  _
                    ByVal ordre2 As String) As V_historiqueRow
            Dim rowV_historiqueRow As V_historiqueRow = CType(Me.NewRow,V_historiqueRow)
            Dim columnValuesArray() As Object = New Object() {Sous_dossierID, DossierID, sdoss_date_effective, sdoss_type, sdoss_taille_entreprise, sdoss_date_delai_real, sdoss_mode_evaluation, sdoss_methode_estimation, sdoss_date_premier_versement, sdoss_mode_versement, sdoss_date_avis_affich, sdoss_moyens_avis_affich, sdoss_emis_avis_affich, sdoss_date_affich, sdoss_date_nouv_affich, sdoss_repond_affich, sdoss_modif_nouv_affich, sdoss_precis_modif_nouv_affich, sdoss_description_affich_10_49, sdoss_description_affich_prog, sdoss_description_affich_prog_autre, sdoss_maintien_realise_par, sdoss_description_affich_maintien, sdoss_maintien_affich_liste, sdoss_date_donnee, Sdoss_nbr_membre_comite, Sdoss_presence_assoc, Sdoss_modif_étapes, Sdoss_precision_modif_etape, Sdoss_nom_assoc_accredite, DateCourant, Ordre, TYP_AFFICHAGE, NOM_EVENEMENT, DATE_AFFICHAGE, DELAI_REALISE, ordre2}
            rowV_historiqueRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowV_historiqueRow)
            Return rowV_historiqueRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_historiqueDataTable = CType(MyBase.Clone,V_historiqueDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_historiqueDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columnDossierID = MyBase.Columns("DossierID")
            Me.columnsdoss_date_effective = MyBase.Columns("sdoss_date_effective")
            Me.columnsdoss_type = MyBase.Columns("sdoss_type")
            Me.columnsdoss_taille_entreprise = MyBase.Columns("sdoss_taille_entreprise")
            Me.columnsdoss_date_delai_real = MyBase.Columns("sdoss_date_delai_real")
            Me.columnsdoss_mode_evaluation = MyBase.Columns("sdoss_mode_evaluation")
            Me.columnsdoss_methode_estimation = MyBase.Columns("sdoss_methode_estimation")
            Me.columnsdoss_date_premier_versement = MyBase.Columns("sdoss_date_premier_versement")
            Me.columnsdoss_mode_versement = MyBase.Columns("sdoss_mode_versement")
            Me.columnsdoss_date_avis_affich = MyBase.Columns("sdoss_date_avis_affich")
            Me.columnsdoss_moyens_avis_affich = MyBase.Columns("sdoss_moyens_avis_affich")
            Me.columnsdoss_emis_avis_affich = MyBase.Columns("sdoss_emis_avis_affich")
            Me.columnsdoss_date_affich = MyBase.Columns("sdoss_date_affich")
            Me.columnsdoss_date_nouv_affich = MyBase.Columns("sdoss_date_nouv_affich")
            Me.columnsdoss_repond_affich = MyBase.Columns("sdoss_repond_affich")
            Me.columnsdoss_modif_nouv_affich = MyBase.Columns("sdoss_modif_nouv_affich")
            Me.columnsdoss_precis_modif_nouv_affich = MyBase.Columns("sdoss_precis_modif_nouv_affich")
            Me.columnsdoss_description_affich_10_49 = MyBase.Columns("sdoss_description_affich_10_49")
            Me.columnsdoss_description_affich_prog = MyBase.Columns("sdoss_description_affich_prog")
            Me.columnsdoss_description_affich_prog_autre = MyBase.Columns("sdoss_description_affich_prog_autre")
            Me.columnsdoss_maintien_realise_par = MyBase.Columns("sdoss_maintien_realise_par")
            Me.columnsdoss_description_affich_maintien = MyBase.Columns("sdoss_description_affich_maintien")
            Me.columnsdoss_maintien_affich_liste = MyBase.Columns("sdoss_maintien_affich_liste")
            Me.columnsdoss_date_donnee = MyBase.Columns("sdoss_date_donnee")
            Me.columnSdoss_nbr_membre_comite = MyBase.Columns("Sdoss_nbr_membre_comite")
            Me.columnSdoss_presence_assoc = MyBase.Columns("Sdoss_presence_assoc")
            Me.columnSdoss_modif_étapes = MyBase.Columns("Sdoss_modif_étapes")
            Me.columnSdoss_precision_modif_etape = MyBase.Columns("Sdoss_precision_modif_etape")
            Me.columnSdoss_nom_assoc_accredite = MyBase.Columns("Sdoss_nom_assoc_accredite")
            Me.columnDateCourant = MyBase.Columns("DateCourant")
            Me.columnOrdre = MyBase.Columns("Ordre")
            Me.columnTYP_AFFICHAGE = MyBase.Columns("TYP_AFFICHAGE")
            Me.columnNOM_EVENEMENT = MyBase.Columns("NOM_EVENEMENT")
            Me.columnDATE_AFFICHAGE = MyBase.Columns("DATE_AFFICHAGE")
            Me.columnDELAI_REALISE = MyBase.Columns("DELAI_REALISE")
            Me.columnordre2 = MyBase.Columns("ordre2")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSous_dossierID = New Global.System.Data.DataColumn("Sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossierID)
            Me.columnDossierID = New Global.System.Data.DataColumn("DossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDossierID)
            Me.columnsdoss_date_effective = New Global.System.Data.DataColumn("sdoss_date_effective", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_effective)
            Me.columnsdoss_type = New Global.System.Data.DataColumn("sdoss_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_type)
            Me.columnsdoss_taille_entreprise = New Global.System.Data.DataColumn("sdoss_taille_entreprise", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_taille_entreprise)
            Me.columnsdoss_date_delai_real = New Global.System.Data.DataColumn("sdoss_date_delai_real", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_delai_real)
            Me.columnsdoss_mode_evaluation = New Global.System.Data.DataColumn("sdoss_mode_evaluation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_mode_evaluation)
            Me.columnsdoss_methode_estimation = New Global.System.Data.DataColumn("sdoss_methode_estimation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_methode_estimation)
            Me.columnsdoss_date_premier_versement = New Global.System.Data.DataColumn("sdoss_date_premier_versement", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_premier_versement)
            Me.columnsdoss_mode_versement = New Global.System.Data.DataColumn("sdoss_mode_versement", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_mode_versement)
            Me.columnsdoss_date_avis_affich = New Global.System.Data.DataColumn("sdoss_date_avis_affich", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_avis_affich)
            Me.columnsdoss_moyens_avis_affich = New Global.System.Data.DataColumn("sdoss_moyens_avis_affich", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_moyens_avis_affich)
            Me.columnsdoss_emis_avis_affich = New Global.System.Data.DataColumn("sdoss_emis_avis_affich", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_emis_avis_affich)
            Me.columnsdoss_date_affich = New Global.System.Data.DataColumn("sdoss_date_affich", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_affich)
            Me.columnsdoss_date_nouv_affich = New Global.System.Data.DataColumn("sdoss_date_nouv_affich", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_nouv_affich)
            Me.columnsdoss_repond_affich = New Global.System.Data.DataColumn("sdoss_repond_affich", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_repond_affich)
            Me.columnsdoss_modif_nouv_affich = New Global.System.Data.DataColumn("sdoss_modif_nouv_affich", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_modif_nouv_affich)
            Me.columnsdoss_precis_modif_nouv_affich = New Global.System.Data.DataColumn("sdoss_precis_modif_nouv_affich", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_precis_modif_nouv_affich)
            Me.columnsdoss_description_affich_10_49 = New Global.System.Data.DataColumn("sdoss_description_affich_10_49", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_description_affich_10_49)
            Me.columnsdoss_description_affich_prog = New Global.System.Data.DataColumn("sdoss_description_affich_prog", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_description_affich_prog)
            Me.columnsdoss_description_affich_prog_autre = New Global.System.Data.DataColumn("sdoss_description_affich_prog_autre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_description_affich_prog_autre)
            Me.columnsdoss_maintien_realise_par = New Global.System.Data.DataColumn("sdoss_maintien_realise_par", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_maintien_realise_par)
            Me.columnsdoss_description_affich_maintien = New Global.System.Data.DataColumn("sdoss_description_affich_maintien", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_description_affich_maintien)
            Me.columnsdoss_maintien_affich_liste = New Global.System.Data.DataColumn("sdoss_maintien_affich_liste", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_maintien_affich_liste)
            Me.columnsdoss_date_donnee = New Global.System.Data.DataColumn("sdoss_date_donnee", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_donnee)
            Me.columnSdoss_nbr_membre_comite = New Global.System.Data.DataColumn("Sdoss_nbr_membre_comite", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSdoss_nbr_membre_comite)
            Me.columnSdoss_presence_assoc = New Global.System.Data.DataColumn("Sdoss_presence_assoc", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSdoss_presence_assoc)
            Me.columnSdoss_modif_étapes = New Global.System.Data.DataColumn("Sdoss_modif_étapes", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSdoss_modif_étapes)
            Me.columnSdoss_precision_modif_etape = New Global.System.Data.DataColumn("Sdoss_precision_modif_etape", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSdoss_precision_modif_etape)
            Me.columnSdoss_nom_assoc_accredite = New Global.System.Data.DataColumn("Sdoss_nom_assoc_accredite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSdoss_nom_assoc_accredite)
            Me.columnDateCourant = New Global.System.Data.DataColumn("DateCourant", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDateCourant)
            Me.columnOrdre = New Global.System.Data.DataColumn("Ordre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrdre)
            Me.columnTYP_AFFICHAGE = New Global.System.Data.DataColumn("TYP_AFFICHAGE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYP_AFFICHAGE)
            Me.columnNOM_EVENEMENT = New Global.System.Data.DataColumn("NOM_EVENEMENT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNOM_EVENEMENT)
            Me.columnDATE_AFFICHAGE = New Global.System.Data.DataColumn("DATE_AFFICHAGE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDATE_AFFICHAGE)
            Me.columnDELAI_REALISE = New Global.System.Data.DataColumn("DELAI_REALISE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDELAI_REALISE)
            Me.columnordre2 = New Global.System.Data.DataColumn("ordre2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnordre2)
            Me.columnSous_dossierID.AllowDBNull = false
            Me.columnDossierID.AllowDBNull = false
            Me.columnsdoss_type.MaxLength = 6
            Me.columnsdoss_mode_versement.MaxLength = 1
            Me.columnsdoss_moyens_avis_affich.MaxLength = 300
            Me.columnsdoss_repond_affich.MaxLength = 2147483647
            Me.columnsdoss_precis_modif_nouv_affich.MaxLength = 2147483647
            Me.columnsdoss_description_affich_10_49.MaxLength = 2147483647
            Me.columnsdoss_description_affich_prog.MaxLength = 2147483647
            Me.columnsdoss_description_affich_prog_autre.MaxLength = 2147483647
            Me.columnsdoss_description_affich_maintien.MaxLength = 2147483647
            Me.columnsdoss_maintien_affich_liste.MaxLength = 2147483647
            Me.columnSdoss_precision_modif_etape.MaxLength = 2147483647
            Me.columnSdoss_nom_assoc_accredite.MaxLength = 75
            Me.columnOrdre.MaxLength = 255
            Me.columnTYP_AFFICHAGE.ReadOnly = true
            Me.columnTYP_AFFICHAGE.MaxLength = 6
            Me.columnNOM_EVENEMENT.ReadOnly = true
            Me.columnNOM_EVENEMENT.MaxLength = 103
            Me.columnDATE_AFFICHAGE.ReadOnly = true
            Me.columnDELAI_REALISE.ReadOnly = true
            Me.columnordre2.ReadOnly = true
            Me.columnordre2.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewV_historiqueRow() As V_historiqueRow
            Return CType(Me.NewRow,V_historiqueRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_historiqueRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_historiqueRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.V_historiqueRowChangedEvent) Is Nothing) Then
                RaiseEvent V_historiqueRowChanged(Me, New V_historiqueRowChangeEvent(CType(e.Row,V_historiqueRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.V_historiqueRowChangingEvent) Is Nothing) Then
                RaiseEvent V_historiqueRowChanging(Me, New V_historiqueRowChangeEvent(CType(e.Row,V_historiqueRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.V_historiqueRowDeletedEvent) Is Nothing) Then
                RaiseEvent V_historiqueRowDeleted(Me, New V_historiqueRowChangeEvent(CType(e.Row,V_historiqueRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.V_historiqueRowDeletingEvent) Is Nothing) Then
                RaiseEvent V_historiqueRowDeleting(Me, New V_historiqueRowChangeEvent(CType(e.Row,V_historiqueRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveV_historiqueRow(ByVal row As V_historiqueRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As V_historiqueDataSet = New V_historiqueDataSet()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "V_historiqueDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Public Class V_historiqueRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_historique As V_historiqueDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_historique = CType(Me.Table,V_historiqueDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableV_historique.Sous_dossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tableV_historique.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DossierID() As Integer
            Get
                Return CType(Me(Me.tableV_historique.DossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tableV_historique.DossierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_effective() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_date_effectiveColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_effective' dans la table 'V_historique' est DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_date_effectiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_type' dans la table 'V_historique' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_taille_entreprise() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_taille_entrepriseColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_taille_entreprise' dans la table 'V_historique' "& _ 
                            "est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_taille_entrepriseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_delai_real() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_date_delai_realColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_delai_real' dans la table 'V_historique' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_date_delai_realColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_mode_evaluation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_mode_evaluationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_mode_evaluation' dans la table 'V_historique' est D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_mode_evaluationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_methode_estimation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_methode_estimationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_methode_estimation' dans la table 'V_historique' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_methode_estimationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_premier_versement() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_date_premier_versementColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_premier_versement' dans la table 'V_historique"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_date_premier_versementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_mode_versement() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_mode_versementColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_mode_versement' dans la table 'V_historique' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_mode_versementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_avis_affich() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_date_avis_affichColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_avis_affich' dans la table 'V_historique' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_date_avis_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_moyens_avis_affich() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_moyens_avis_affichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_moyens_avis_affich' dans la table 'V_historique' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_moyens_avis_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_emis_avis_affich() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_emis_avis_affichColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_emis_avis_affich' dans la table 'V_historique' est D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_emis_avis_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_affich() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_date_affichColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_affich' dans la table 'V_historique' est DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_date_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_nouv_affich() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_date_nouv_affichColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_nouv_affich' dans la table 'V_historique' est D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_date_nouv_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_repond_affich() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_repond_affichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_repond_affich' dans la table 'V_historique' est DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_repond_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_modif_nouv_affich() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_modif_nouv_affichColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_modif_nouv_affich' dans la table 'V_historique' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_modif_nouv_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_precis_modif_nouv_affich() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_precis_modif_nouv_affichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_precis_modif_nouv_affich' dans la table 'V_historiq"& _ 
                            "ue' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_precis_modif_nouv_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_description_affich_10_49() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_description_affich_10_49Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_description_affich_10_49' dans la table 'V_historiq"& _ 
                            "ue' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_description_affich_10_49Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_description_affich_prog() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_description_affich_progColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_description_affich_prog' dans la table 'V_historiqu"& _ 
                            "e' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_description_affich_progColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_description_affich_prog_autre() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_description_affich_prog_autreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_description_affich_prog_autre' dans la table 'V_his"& _ 
                            "torique' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_description_affich_prog_autreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_maintien_realise_par() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_maintien_realise_parColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_maintien_realise_par' dans la table 'V_historique' "& _ 
                            "est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_maintien_realise_parColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_description_affich_maintien() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_description_affich_maintienColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_description_affich_maintien' dans la table 'V_histori"& _ 
                            "que' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_description_affich_maintienColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_maintien_affich_liste() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_maintien_affich_listeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_maintien_affich_liste' dans la table 'V_historique' "& _ 
                            "est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_maintien_affich_listeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_donnee() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.sdoss_date_donneeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_donnee' dans la table 'V_historique' est DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.sdoss_date_donneeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_nbr_membre_comite() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.Sdoss_nbr_membre_comiteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_nbr_membre_comite' dans la table 'V_historique' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.Sdoss_nbr_membre_comiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_presence_assoc() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.Sdoss_presence_assocColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_presence_assoc' dans la table 'V_historique' est DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.Sdoss_presence_assocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_modif_étapes() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.Sdoss_modif_étapesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_modif_étapes' dans la table 'V_historique' est DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.Sdoss_modif_étapesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_precision_modif_etape() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.Sdoss_precision_modif_etapeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_precision_modif_etape' dans la table 'V_historique'"& _ 
                            " est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.Sdoss_precision_modif_etapeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_nom_assoc_accredite() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.Sdoss_nom_assoc_accrediteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_nom_assoc_accredite' dans la table 'V_historique' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.Sdoss_nom_assoc_accrediteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DateCourant() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.DateCourantColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DateCourant' dans la table 'V_historique' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.DateCourantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ordre() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.OrdreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ordre' dans la table 'V_historique' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.OrdreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TYP_AFFICHAGE() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.TYP_AFFICHAGEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'TYP_AFFICHAGE' dans la table 'V_historique' est DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.TYP_AFFICHAGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NOM_EVENEMENT() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.NOM_EVENEMENTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'NOM_EVENEMENT' dans la table 'V_historique' est DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.NOM_EVENEMENTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DATE_AFFICHAGE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.DATE_AFFICHAGEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DATE_AFFICHAGE' dans la table 'V_historique' est DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.DATE_AFFICHAGEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DELAI_REALISE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.DELAI_REALISEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'DELAI_REALISE' dans la table 'V_historique' est DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.DELAI_REALISEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ordre2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_historique.ordre2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'ordre2' dans la table 'V_historique' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_historique.ordre2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_effectiveNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_date_effectiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_effectiveNull()
            Me(Me.tableV_historique.sdoss_date_effectiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_typeNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_typeNull()
            Me(Me.tableV_historique.sdoss_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_taille_entrepriseNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_taille_entrepriseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_taille_entrepriseNull()
            Me(Me.tableV_historique.sdoss_taille_entrepriseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_delai_realNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_date_delai_realColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_delai_realNull()
            Me(Me.tableV_historique.sdoss_date_delai_realColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_mode_evaluationNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_mode_evaluationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_mode_evaluationNull()
            Me(Me.tableV_historique.sdoss_mode_evaluationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_methode_estimationNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_methode_estimationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_methode_estimationNull()
            Me(Me.tableV_historique.sdoss_methode_estimationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_premier_versementNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_date_premier_versementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_premier_versementNull()
            Me(Me.tableV_historique.sdoss_date_premier_versementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_mode_versementNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_mode_versementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_mode_versementNull()
            Me(Me.tableV_historique.sdoss_mode_versementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_avis_affichNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_date_avis_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_avis_affichNull()
            Me(Me.tableV_historique.sdoss_date_avis_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_moyens_avis_affichNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_moyens_avis_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_moyens_avis_affichNull()
            Me(Me.tableV_historique.sdoss_moyens_avis_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_emis_avis_affichNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_emis_avis_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_emis_avis_affichNull()
            Me(Me.tableV_historique.sdoss_emis_avis_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_affichNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_date_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_affichNull()
            Me(Me.tableV_historique.sdoss_date_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_nouv_affichNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_date_nouv_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_nouv_affichNull()
            Me(Me.tableV_historique.sdoss_date_nouv_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_repond_affichNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_repond_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_repond_affichNull()
            Me(Me.tableV_historique.sdoss_repond_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_modif_nouv_affichNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_modif_nouv_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_modif_nouv_affichNull()
            Me(Me.tableV_historique.sdoss_modif_nouv_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_precis_modif_nouv_affichNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_precis_modif_nouv_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_precis_modif_nouv_affichNull()
            Me(Me.tableV_historique.sdoss_precis_modif_nouv_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_description_affich_10_49Null() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_description_affich_10_49Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_description_affich_10_49Null()
            Me(Me.tableV_historique.sdoss_description_affich_10_49Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_description_affich_progNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_description_affich_progColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_description_affich_progNull()
            Me(Me.tableV_historique.sdoss_description_affich_progColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_description_affich_prog_autreNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_description_affich_prog_autreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_description_affich_prog_autreNull()
            Me(Me.tableV_historique.sdoss_description_affich_prog_autreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_maintien_realise_parNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_maintien_realise_parColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_maintien_realise_parNull()
            Me(Me.tableV_historique.sdoss_maintien_realise_parColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_description_affich_maintienNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_description_affich_maintienColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_description_affich_maintienNull()
            Me(Me.tableV_historique.sdoss_description_affich_maintienColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_maintien_affich_listeNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_maintien_affich_listeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_maintien_affich_listeNull()
            Me(Me.tableV_historique.sdoss_maintien_affich_listeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_donneeNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.sdoss_date_donneeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_donneeNull()
            Me(Me.tableV_historique.sdoss_date_donneeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_nbr_membre_comiteNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.Sdoss_nbr_membre_comiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_nbr_membre_comiteNull()
            Me(Me.tableV_historique.Sdoss_nbr_membre_comiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_presence_assocNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.Sdoss_presence_assocColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_presence_assocNull()
            Me(Me.tableV_historique.Sdoss_presence_assocColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_modif_étapesNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.Sdoss_modif_étapesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_modif_étapesNull()
            Me(Me.tableV_historique.Sdoss_modif_étapesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_precision_modif_etapeNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.Sdoss_precision_modif_etapeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_precision_modif_etapeNull()
            Me(Me.tableV_historique.Sdoss_precision_modif_etapeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_nom_assoc_accrediteNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.Sdoss_nom_assoc_accrediteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_nom_assoc_accrediteNull()
            Me(Me.tableV_historique.Sdoss_nom_assoc_accrediteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDateCourantNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.DateCourantColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDateCourantNull()
            Me(Me.tableV_historique.DateCourantColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsOrdreNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.OrdreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetOrdreNull()
            Me(Me.tableV_historique.OrdreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsTYP_AFFICHAGENull() As Boolean
            Return Me.IsNull(Me.tableV_historique.TYP_AFFICHAGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetTYP_AFFICHAGENull()
            Me(Me.tableV_historique.TYP_AFFICHAGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsNOM_EVENEMENTNull() As Boolean
            Return Me.IsNull(Me.tableV_historique.NOM_EVENEMENTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetNOM_EVENEMENTNull()
            Me(Me.tableV_historique.NOM_EVENEMENTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDATE_AFFICHAGENull() As Boolean
            Return Me.IsNull(Me.tableV_historique.DATE_AFFICHAGEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDATE_AFFICHAGENull()
            Me(Me.tableV_historique.DATE_AFFICHAGEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDELAI_REALISENull() As Boolean
            Return Me.IsNull(Me.tableV_historique.DELAI_REALISEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDELAI_REALISENull()
            Me(Me.tableV_historique.DELAI_REALISEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isordre2Null() As Boolean
            Return Me.IsNull(Me.tableV_historique.ordre2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setordre2Null()
            Me(Me.tableV_historique.ordre2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class V_historiqueRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As V_historiqueRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As V_historiqueRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As V_historiqueRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
