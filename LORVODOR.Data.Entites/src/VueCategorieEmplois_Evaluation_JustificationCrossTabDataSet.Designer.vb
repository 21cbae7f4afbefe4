Option Strict Off
Option Explicit On

'''<summary>
'''Represente un jeu de données fortement typé.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet
    Inherits Global.System.Data.DataSet
    
    Private tablevueCategorieEmplois_Evaluation_JustificationCrossTab As vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable
    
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
            If (Not (ds.Tables("vueCategorieEmplois_Evaluation_JustificationCrossTab")) Is Nothing) Then
                MyBase.Tables.Add(New vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable(ds.Tables("vueCategorieEmplois_Evaluation_JustificationCrossTab")))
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
    Public ReadOnly Property vueCategorieEmplois_Evaluation_JustificationCrossTab() As vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable
        Get
            Return Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab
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
        Dim cln As VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet = CType(MyBase.Clone,VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet)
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
            If (Not (ds.Tables("vueCategorieEmplois_Evaluation_JustificationCrossTab")) Is Nothing) Then
                MyBase.Tables.Add(New vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable(ds.Tables("vueCategorieEmplois_Evaluation_JustificationCrossTab")))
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
        Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab = CType(MyBase.Tables("vueCategorieEmplois_Evaluation_JustificationCrossTab"),vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable)
        If (initTable = true) Then
            If (Not (Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab) Is Nothing) Then
                Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab = New vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable()
        MyBase.Tables.Add(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializevueCategorieEmplois_Evaluation_JustificationCrossTab() As Boolean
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
        Dim ds As VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet = New VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet()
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
    Public Delegate Sub vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEventHandler(ByVal sender As Object, ByVal e As vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEvent)
    
    '''<summary>
    '''Represente la table typée.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable
        Inherits Global.System.Data.TypedTableBase(Of vueCategorieEmplois_Evaluation_JustificationCrossTabRow)
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
        Private columncateg_empl_ID As Global.System.Data.DataColumn
        
        Private columncateg_num As Global.System.Data.DataColumn
        
        Private columncateg_nom As Global.System.Data.DataColumn
        
        Private columncateg_decis_predomin As Global.System.Data.DataColumn
        
        Private columnFormation As Global.System.Data.DataColumn
        
        Private columnExpérience As Global.System.Data.DataColumn
        
        Private columnDextérité_et_coordination As Global.System.Data.DataColumn
        
        Private columnImputabilité As Global.System.Data.DataColumn
        
        Private columnCommunications As Global.System.Data.DataColumn
        
        Private columnSupervision As Global.System.Data.DataColumn
        
        Private columnEffort_intellectuel As Global.System.Data.DataColumn
        
        Private columnConcentration_et_attention_sensorielle As Global.System.Data.DataColumn
        
        Private columnEffort_physique As Global.System.Data.DataColumn
        
        Private columnInconvénients_et_risques As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "vueCategorieEmplois_Evaluation_JustificationCrossTab"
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
        Public ReadOnly Property categ_empl_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_empl_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_numColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_num
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_nomColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_nom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_decis_predominColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_decis_predomin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property FormationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFormation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ExpérienceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpérience
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Dextérité_et_coordinationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDextérité_et_coordination
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ImputabilitéColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnImputabilité
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property CommunicationsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCommunications
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property SupervisionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupervision
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Effort_intellectuelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEffort_intellectuel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Concentration_et_attention_sensorielleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnConcentration_et_attention_sensorielle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Effort_physiqueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEffort_physique
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Inconvénients_et_risquesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInconvénients_et_risques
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As vueCategorieEmplois_Evaluation_JustificationCrossTabRow
            Get
                Return CType(Me.Rows(index),vueCategorieEmplois_Evaluation_JustificationCrossTabRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event vueCategorieEmplois_Evaluation_JustificationCrossTabRowChanging As vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event vueCategorieEmplois_Evaluation_JustificationCrossTabRowChanged As vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event vueCategorieEmplois_Evaluation_JustificationCrossTabRowDeleting As vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event vueCategorieEmplois_Evaluation_JustificationCrossTabRowDeleted As vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddvueCategorieEmplois_Evaluation_JustificationCrossTabRow(ByVal row As vueCategorieEmplois_Evaluation_JustificationCrossTabRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddvueCategorieEmplois_Evaluation_JustificationCrossTabRow(ByVal Sous_dossierID As Integer, ByVal categ_num As Integer, ByVal categ_nom As String, ByVal categ_decis_predomin As String, ByVal Formation As Integer, ByVal Expérience As Integer, ByVal Dextérité_et_coordination As Integer, ByVal Imputabilité As Integer, ByVal Communications As Integer, ByVal Supervision As Integer, ByVal Effort_intellectuel As Integer, ByVal Concentration_et_attention_sensorielle As Integer, ByVal Effort_physique As Integer, ByVal Inconvénients_et_risques As Integer) As vueCategorieEmplois_Evaluation_JustificationCrossTabRow
            Dim rowvueCategorieEmplois_Evaluation_JustificationCrossTabRow As vueCategorieEmplois_Evaluation_JustificationCrossTabRow = CType(Me.NewRow,vueCategorieEmplois_Evaluation_JustificationCrossTabRow)
            Dim columnValuesArray() As Object = New Object() {Sous_dossierID, Nothing, categ_num, categ_nom, categ_decis_predomin, Formation, Expérience, Dextérité_et_coordination, Imputabilité, Communications, Supervision, Effort_intellectuel, Concentration_et_attention_sensorielle, Effort_physique, Inconvénients_et_risques}
            rowvueCategorieEmplois_Evaluation_JustificationCrossTabRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowvueCategorieEmplois_Evaluation_JustificationCrossTabRow)
            Return rowvueCategorieEmplois_Evaluation_JustificationCrossTabRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable = CType(MyBase.Clone,vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columncateg_num = MyBase.Columns("categ_num")
            Me.columncateg_nom = MyBase.Columns("categ_nom")
            Me.columncateg_decis_predomin = MyBase.Columns("categ_decis_predomin")
            Me.columnFormation = MyBase.Columns("Formation")
            Me.columnExpérience = MyBase.Columns("Expérience")
            Me.columnDextérité_et_coordination = MyBase.Columns("Dextérité et coordination")
            Me.columnImputabilité = MyBase.Columns("Imputabilité")
            Me.columnCommunications = MyBase.Columns("Communications")
            Me.columnSupervision = MyBase.Columns("Supervision")
            Me.columnEffort_intellectuel = MyBase.Columns("Effort intellectuel")
            Me.columnConcentration_et_attention_sensorielle = MyBase.Columns("Concentration et attention sensorielle")
            Me.columnEffort_physique = MyBase.Columns("Effort physique")
            Me.columnInconvénients_et_risques = MyBase.Columns("Inconvénients et risques")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSous_dossierID = New Global.System.Data.DataColumn("Sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossierID)
            Me.columncateg_empl_ID = New Global.System.Data.DataColumn("categ_empl_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_empl_ID)
            Me.columncateg_num = New Global.System.Data.DataColumn("categ_num", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_num)
            Me.columncateg_nom = New Global.System.Data.DataColumn("categ_nom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_nom)
            Me.columncateg_decis_predomin = New Global.System.Data.DataColumn("categ_decis_predomin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_decis_predomin)
            Me.columnFormation = New Global.System.Data.DataColumn("Formation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormation)
            Me.columnExpérience = New Global.System.Data.DataColumn("Expérience", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpérience)
            Me.columnDextérité_et_coordination = New Global.System.Data.DataColumn("Dextérité et coordination", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDextérité_et_coordination)
            Me.columnImputabilité = New Global.System.Data.DataColumn("Imputabilité", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImputabilité)
            Me.columnCommunications = New Global.System.Data.DataColumn("Communications", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCommunications)
            Me.columnSupervision = New Global.System.Data.DataColumn("Supervision", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupervision)
            Me.columnEffort_intellectuel = New Global.System.Data.DataColumn("Effort intellectuel", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEffort_intellectuel)
            Me.columnConcentration_et_attention_sensorielle = New Global.System.Data.DataColumn("Concentration et attention sensorielle", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnConcentration_et_attention_sensorielle)
            Me.columnEffort_physique = New Global.System.Data.DataColumn("Effort physique", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEffort_physique)
            Me.columnInconvénients_et_risques = New Global.System.Data.DataColumn("Inconvénients et risques", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInconvénients_et_risques)
            Me.columnSous_dossierID.AllowDBNull = false
            Me.columncateg_empl_ID.AutoIncrement = true
            Me.columncateg_empl_ID.AutoIncrementSeed = -1
            Me.columncateg_empl_ID.AutoIncrementStep = -1
            Me.columncateg_empl_ID.AllowDBNull = false
            Me.columncateg_empl_ID.ReadOnly = true
            Me.columncateg_nom.AllowDBNull = false
            Me.columncateg_nom.MaxLength = 75
            Me.columncateg_decis_predomin.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewvueCategorieEmplois_Evaluation_JustificationCrossTabRow() As vueCategorieEmplois_Evaluation_JustificationCrossTabRow
            Return CType(Me.NewRow,vueCategorieEmplois_Evaluation_JustificationCrossTabRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New vueCategorieEmplois_Evaluation_JustificationCrossTabRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(vueCategorieEmplois_Evaluation_JustificationCrossTabRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent vueCategorieEmplois_Evaluation_JustificationCrossTabRowChanged(Me, New vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEvent(CType(e.Row,vueCategorieEmplois_Evaluation_JustificationCrossTabRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent vueCategorieEmplois_Evaluation_JustificationCrossTabRowChanging(Me, New vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEvent(CType(e.Row,vueCategorieEmplois_Evaluation_JustificationCrossTabRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent vueCategorieEmplois_Evaluation_JustificationCrossTabRowDeleted(Me, New vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEvent(CType(e.Row,vueCategorieEmplois_Evaluation_JustificationCrossTabRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent vueCategorieEmplois_Evaluation_JustificationCrossTabRowDeleting(Me, New vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEvent(CType(e.Row,vueCategorieEmplois_Evaluation_JustificationCrossTabRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovevueCategorieEmplois_Evaluation_JustificationCrossTabRow(ByVal row As vueCategorieEmplois_Evaluation_JustificationCrossTabRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet = New VueCategorieEmplois_Evaluation_JustificationCrossTabDataSet()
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
            attribute2.FixedValue = "vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable"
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
    '''Represente les chaînes de caractères et les valeurs d'une ligne de la table typée.
    '''</summary>
    Public Class vueCategorieEmplois_Evaluation_JustificationCrossTabRow
        Inherits Global.System.Data.DataRow
        
        Private tablevueCategorieEmplois_Evaluation_JustificationCrossTab As vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab = CType(Me.Table,vueCategorieEmplois_Evaluation_JustificationCrossTabDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Sous_dossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_empl_ID() As Integer
            Get
                Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_empl_IDColumn),Integer)
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_empl_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_num() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_numColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_num' dans la table 'vueCategorieEmplois_Evaluati"& _ 
                            "on_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_numColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_nom() As String
            Get
                Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_nomColumn),String)
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_nomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_decis_predomin() As String
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_decis_predominColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_decis_predomin' dans la table 'vueCategorieEmpl"& _ 
                            "ois_Evaluation_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_decis_predominColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Formation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.FormationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Formation' dans la table 'vueCategorieEmplois_Evaluatio"& _ 
                            "n_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.FormationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Expérience() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.ExpérienceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Expérience' dans la table 'vueCategorieEmplois_Evalua"& _ 
                            "tion_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.ExpérienceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Dextérité_et_coordination() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Dextérité_et_coordinationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Dextérité et coordination' dans la table 'vueCategorieE"& _ 
                            "mplois_Evaluation_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Dextérité_et_coordinationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Imputabilité() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.ImputabilitéColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Imputabilité' dans la table 'vueCategorieEmplois_Evalua"& _ 
                            "tion_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.ImputabilitéColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Communications() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.CommunicationsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Communications' dans la table 'vueCategorieEmplois_Eval"& _ 
                            "uation_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.CommunicationsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Supervision() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.SupervisionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Supervision' dans la table 'vueCategorieEmplois_Evaluat"& _ 
                            "ion_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.SupervisionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Effort_intellectuel() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Effort_intellectuelColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Effort intellectuel' dans la table 'vueCategorieEmplois"& _ 
                            "_Evaluation_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Effort_intellectuelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Concentration_et_attention_sensorielle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Concentration_et_attention_sensorielleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Concentration et attention sensorielle' dans la table '"& _ 
                            "vueCategorieEmplois_Evaluation_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Concentration_et_attention_sensorielleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Effort_physique() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Effort_physiqueColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Effort physique' dans la table 'vueCategorieEmplois_Eva"& _ 
                            "luation_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Effort_physiqueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Inconvénients_et_risques() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Inconvénients_et_risquesColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Inconvénients et risques' dans la table 'vueCategorieEmplo"& _ 
                            "is_Evaluation_JustificationCrossTab' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Inconvénients_et_risquesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_numNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_numColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_numNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_numColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_decis_predominNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_decis_predominColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_decis_predominNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.categ_decis_predominColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsFormationNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.FormationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetFormationNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.FormationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsExpérienceNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.ExpérienceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetExpérienceNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.ExpérienceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDextérité_et_coordinationNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Dextérité_et_coordinationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDextérité_et_coordinationNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Dextérité_et_coordinationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsImputabilitéNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.ImputabilitéColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetImputabilitéNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.ImputabilitéColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsCommunicationsNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.CommunicationsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetCommunicationsNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.CommunicationsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSupervisionNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.SupervisionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSupervisionNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.SupervisionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEffort_intellectuelNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Effort_intellectuelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEffort_intellectuelNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Effort_intellectuelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsConcentration_et_attention_sensorielleNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Concentration_et_attention_sensorielleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetConcentration_et_attention_sensorielleNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Concentration_et_attention_sensorielleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEffort_physiqueNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Effort_physiqueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEffort_physiqueNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Effort_physiqueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInconvénients_et_risquesNull() As Boolean
            Return Me.IsNull(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Inconvénients_et_risquesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInconvénients_et_risquesNull()
            Me(Me.tablevueCategorieEmplois_Evaluation_JustificationCrossTab.Inconvénients_et_risquesColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Arguments de l'événement de modification d'une ligne.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class vueCategorieEmplois_Evaluation_JustificationCrossTabRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As vueCategorieEmplois_Evaluation_JustificationCrossTabRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As vueCategorieEmplois_Evaluation_JustificationCrossTabRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As vueCategorieEmplois_Evaluation_JustificationCrossTabRow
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
