Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("V_estimationDesEcartsSommaireDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class V_estimationDesEcartsSommaireDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_estimationDesEcartsSommaire As V_estimationDesEcartsSommaireDataTable
    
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
        Dim schemaReader As Global.System.Xml.XmlTextReader = New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema))
        schemaReader.XmlResolver = Nothing
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(schemaReader)
            If (Not (ds.Tables("V_estimationDesEcartsSommaire")) Is Nothing) Then
                MyBase.Tables.Add(New V_estimationDesEcartsSommaireDataTable(ds.Tables("V_estimationDesEcartsSommaire")))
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
            Me.ReadXmlSchema(schemaReader)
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
    Public ReadOnly Property V_estimationDesEcartsSommaire() As V_estimationDesEcartsSommaireDataTable
        Get
            Return Me.tableV_estimationDesEcartsSommaire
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
        Dim cln As V_estimationDesEcartsSommaireDataSet = CType(MyBase.Clone,V_estimationDesEcartsSommaireDataSet)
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
            If (Not (ds.Tables("V_estimationDesEcartsSommaire")) Is Nothing) Then
                MyBase.Tables.Add(New V_estimationDesEcartsSommaireDataTable(ds.Tables("V_estimationDesEcartsSommaire")))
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
        Me.tableV_estimationDesEcartsSommaire = CType(MyBase.Tables("V_estimationDesEcartsSommaire"),V_estimationDesEcartsSommaireDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_estimationDesEcartsSommaire) Is Nothing) Then
                Me.tableV_estimationDesEcartsSommaire.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "V_estimationDesEcartsSommaireDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_estimationDesEcartsSommaireDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableV_estimationDesEcartsSommaire = New V_estimationDesEcartsSommaireDataTable()
        MyBase.Tables.Add(Me.tableV_estimationDesEcartsSommaire)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_estimationDesEcartsSommaire() As Boolean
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
        Dim ds As V_estimationDesEcartsSommaireDataSet = New V_estimationDesEcartsSommaireDataSet()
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
    Public Delegate Sub V_estimationDesEcartsSommaireRowChangeEventHandler(ByVal sender As Object, ByVal e As V_estimationDesEcartsSommaireRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class V_estimationDesEcartsSommaireDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_estimationDesEcartsSommaireRow)
        
        Private columnDossiersID As Global.System.Data.DataColumn
        
        Private columndoss_nom_entreprise As Global.System.Data.DataColumn
        
        Private columndoss_nom_groupe As Global.System.Data.DataColumn
        
        Private columnsdoss_date_delai_real As Global.System.Data.DataColumn
        
        Private columnsdoss_date_effective As Global.System.Data.DataColumn
        
        Private columnsdoss_type As Global.System.Data.DataColumn
        
        Private columnsdoss_type_desc As Global.System.Data.DataColumn
        
        Private columnsdoss_taille_entreprise As Global.System.Data.DataColumn
        
        Private columnsdoss_taille_entreprise_desc As Global.System.Data.DataColumn
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
        Private columnExpr1 As Global.System.Data.DataColumn
        
        Private columncateg_empl_ID As Global.System.Data.DataColumn
        
        Private columncateg_num As Global.System.Data.DataColumn
        
        Private columncateg_nom As Global.System.Data.DataColumn
        
        Private columncateg_valeur_pontg As Global.System.Data.DataColumn
        
        Private columncateg_choix_mod_ind As Global.System.Data.DataColumn
        
        Private columncateg_taux_horaire As Global.System.Data.DataColumn
        
        Private columnRenum_glob As Global.System.Data.DataColumn
        
        Private columnmethd_globl_taux_calcl As Global.System.Data.DataColumn
        
        Private columnEcart_methd_globl As Global.System.Data.DataColumn
        
        Private columnPaire As Global.System.Data.DataColumn
        
        Private columnEcart_methd_inv_paire As Global.System.Data.DataColumn
        
        Private columnM_ind_point As Global.System.Data.DataColumn
        
        Private columnEcart_methd_inv_valPoint As Global.System.Data.DataColumn
        
        Private columnRegle_trois As Global.System.Data.DataColumn
        
        Private columnEcart_methd_inv_RegTrois As Global.System.Data.DataColumn
        
        Private columnsdoss_methode_estimation_desc As Global.System.Data.DataColumn
        
        Private columnsdoss_methode_estimation As Global.System.Data.DataColumn
        
        Private columnmethd_globl_m As Global.System.Data.DataColumn
        
        Private columnmethd_globl_b As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "V_estimationDesEcartsSommaire"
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
        Public ReadOnly Property DossiersIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDossiersID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property doss_nom_entrepriseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndoss_nom_entreprise
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property doss_nom_groupeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndoss_nom_groupe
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
        Public ReadOnly Property sdoss_type_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_type_desc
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
        Public ReadOnly Property sdoss_taille_entreprise_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_taille_entreprise_desc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_dossierID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Expr1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpr1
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
        Public ReadOnly Property categ_valeur_pontgColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_valeur_pontg
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_choix_mod_indColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_choix_mod_ind
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_taux_horaireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_taux_horaire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Renum_globColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRenum_glob
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property methd_globl_taux_calclColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmethd_globl_taux_calcl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Ecart_methd_globlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEcart_methd_globl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PaireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPaire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Ecart_methd_inv_paireColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEcart_methd_inv_paire
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property M_ind_pointColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnM_ind_point
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Ecart_methd_inv_valPointColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEcart_methd_inv_valPoint
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Regle_troisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRegle_trois
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Ecart_methd_inv_RegTroisColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEcart_methd_inv_RegTrois
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_methode_estimation_descColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_methode_estimation_desc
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
        Public ReadOnly Property methd_globl_mColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmethd_globl_m
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property methd_globl_bColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmethd_globl_b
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_estimationDesEcartsSommaireRow
            Get
                Return CType(Me.Rows(index),V_estimationDesEcartsSommaireRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_estimationDesEcartsSommaireRowChanging As V_estimationDesEcartsSommaireRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_estimationDesEcartsSommaireRowChanged As V_estimationDesEcartsSommaireRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_estimationDesEcartsSommaireRowDeleting As V_estimationDesEcartsSommaireRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_estimationDesEcartsSommaireRowDeleted As V_estimationDesEcartsSommaireRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddV_estimationDesEcartsSommaireRow(ByVal row As V_estimationDesEcartsSommaireRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddV_estimationDesEcartsSommaireRow( _
                    ByVal DossiersID As Integer,  _
                    ByVal doss_nom_entreprise As String,  _
                    ByVal doss_nom_groupe As String,  _
                    ByVal sdoss_date_delai_real As Date,  _
                    ByVal sdoss_date_effective As Date,  _
                    ByVal sdoss_type As String,  _
                    ByVal sdoss_type_desc As String,  _
                    ByVal sdoss_taille_entreprise As Integer,  _
                    ByVal sdoss_taille_entreprise_desc As String,  _
                    ByVal Sous_dossierID As Integer,  _
                    ByVal Expr1 As Integer,  _
                    ByVal categ_empl_ID As Integer,  _
                    ByVal categ_num As Integer,  _
                    ByVal categ_nom As String,  _
                    ByVal categ_valeur_pontg As Integer,  _
                    ByVal categ_choix_mod_ind As Integer,  _
                    ByVal categ_taux_horaire As Decimal,  _
                    ByVal Renum_glob As Decimal,  _
                    ByVal methd_globl_taux_calcl As Double,  _
                    ByVal Ecart_methd_globl As Double,  _
                    ByVal Paire As Double,  _
                    ByVal Ecart_methd_inv_paire As Double,  _
                    ByVal M_ind_point As Double,  _
                    ByVal Ecart_methd_inv_valPoint As Double,  _
                    ByVal Regle_trois As Double,  _
                    ByVal Ecart_methd_inv_RegTrois As Double,  _
                    ByVal sdoss_methode_estimation_desc As String,  _
                    ByVal sdoss_methode_estimation As Integer,  _
                    ByVal methd_globl_m As Double,  _
                    ByVal methd_globl_b As Double) As V_estimationDesEcartsSommaireRow
            Dim rowV_estimationDesEcartsSommaireRow As V_estimationDesEcartsSommaireRow = CType(Me.NewRow,V_estimationDesEcartsSommaireRow)
            Dim columnValuesArray() As Object = New Object() {DossiersID, doss_nom_entreprise, doss_nom_groupe, sdoss_date_delai_real, sdoss_date_effective, sdoss_type, sdoss_type_desc, sdoss_taille_entreprise, sdoss_taille_entreprise_desc, Sous_dossierID, Expr1, categ_empl_ID, categ_num, categ_nom, categ_valeur_pontg, categ_choix_mod_ind, categ_taux_horaire, Renum_glob, methd_globl_taux_calcl, Ecart_methd_globl, Paire, Ecart_methd_inv_paire, M_ind_point, Ecart_methd_inv_valPoint, Regle_trois, Ecart_methd_inv_RegTrois, sdoss_methode_estimation_desc, sdoss_methode_estimation, methd_globl_m, methd_globl_b}
            rowV_estimationDesEcartsSommaireRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowV_estimationDesEcartsSommaireRow)
            Return rowV_estimationDesEcartsSommaireRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_estimationDesEcartsSommaireDataTable = CType(MyBase.Clone,V_estimationDesEcartsSommaireDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_estimationDesEcartsSommaireDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnDossiersID = MyBase.Columns("DossiersID")
            Me.columndoss_nom_entreprise = MyBase.Columns("doss_nom_entreprise")
            Me.columndoss_nom_groupe = MyBase.Columns("doss_nom_groupe")
            Me.columnsdoss_date_delai_real = MyBase.Columns("sdoss_date_delai_real")
            Me.columnsdoss_date_effective = MyBase.Columns("sdoss_date_effective")
            Me.columnsdoss_type = MyBase.Columns("sdoss_type")
            Me.columnsdoss_type_desc = MyBase.Columns("sdoss_type_desc")
            Me.columnsdoss_taille_entreprise = MyBase.Columns("sdoss_taille_entreprise")
            Me.columnsdoss_taille_entreprise_desc = MyBase.Columns("sdoss_taille_entreprise_desc")
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columnExpr1 = MyBase.Columns("Expr1")
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columncateg_num = MyBase.Columns("categ_num")
            Me.columncateg_nom = MyBase.Columns("categ_nom")
            Me.columncateg_valeur_pontg = MyBase.Columns("categ_valeur_pontg")
            Me.columncateg_choix_mod_ind = MyBase.Columns("categ_choix_mod_ind")
            Me.columncateg_taux_horaire = MyBase.Columns("categ_taux_horaire")
            Me.columnRenum_glob = MyBase.Columns("Renum_glob")
            Me.columnmethd_globl_taux_calcl = MyBase.Columns("methd_globl_taux_calcl")
            Me.columnEcart_methd_globl = MyBase.Columns("Ecart_methd_globl")
            Me.columnPaire = MyBase.Columns("Paire")
            Me.columnEcart_methd_inv_paire = MyBase.Columns("Ecart_methd_inv_paire")
            Me.columnM_ind_point = MyBase.Columns("M_ind_point")
            Me.columnEcart_methd_inv_valPoint = MyBase.Columns("Ecart_methd_inv_valPoint")
            Me.columnRegle_trois = MyBase.Columns("Regle_trois")
            Me.columnEcart_methd_inv_RegTrois = MyBase.Columns("Ecart_methd_inv_RegTrois")
            Me.columnsdoss_methode_estimation_desc = MyBase.Columns("sdoss_methode_estimation_desc")
            Me.columnsdoss_methode_estimation = MyBase.Columns("sdoss_methode_estimation")
            Me.columnmethd_globl_m = MyBase.Columns("methd_globl_m")
            Me.columnmethd_globl_b = MyBase.Columns("methd_globl_b")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnDossiersID = New Global.System.Data.DataColumn("DossiersID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDossiersID)
            Me.columndoss_nom_entreprise = New Global.System.Data.DataColumn("doss_nom_entreprise", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndoss_nom_entreprise)
            Me.columndoss_nom_groupe = New Global.System.Data.DataColumn("doss_nom_groupe", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndoss_nom_groupe)
            Me.columnsdoss_date_delai_real = New Global.System.Data.DataColumn("sdoss_date_delai_real", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_delai_real)
            Me.columnsdoss_date_effective = New Global.System.Data.DataColumn("sdoss_date_effective", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_effective)
            Me.columnsdoss_type = New Global.System.Data.DataColumn("sdoss_type", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_type)
            Me.columnsdoss_type_desc = New Global.System.Data.DataColumn("sdoss_type_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_type_desc)
            Me.columnsdoss_taille_entreprise = New Global.System.Data.DataColumn("sdoss_taille_entreprise", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_taille_entreprise)
            Me.columnsdoss_taille_entreprise_desc = New Global.System.Data.DataColumn("sdoss_taille_entreprise_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_taille_entreprise_desc)
            Me.columnSous_dossierID = New Global.System.Data.DataColumn("Sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossierID)
            Me.columnExpr1 = New Global.System.Data.DataColumn("Expr1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpr1)
            Me.columncateg_empl_ID = New Global.System.Data.DataColumn("categ_empl_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_empl_ID)
            Me.columncateg_num = New Global.System.Data.DataColumn("categ_num", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_num)
            Me.columncateg_nom = New Global.System.Data.DataColumn("categ_nom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_nom)
            Me.columncateg_valeur_pontg = New Global.System.Data.DataColumn("categ_valeur_pontg", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_valeur_pontg)
            Me.columncateg_choix_mod_ind = New Global.System.Data.DataColumn("categ_choix_mod_ind", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_choix_mod_ind)
            Me.columncateg_taux_horaire = New Global.System.Data.DataColumn("categ_taux_horaire", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_taux_horaire)
            Me.columnRenum_glob = New Global.System.Data.DataColumn("Renum_glob", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRenum_glob)
            Me.columnmethd_globl_taux_calcl = New Global.System.Data.DataColumn("methd_globl_taux_calcl", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmethd_globl_taux_calcl)
            Me.columnEcart_methd_globl = New Global.System.Data.DataColumn("Ecart_methd_globl", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEcart_methd_globl)
            Me.columnPaire = New Global.System.Data.DataColumn("Paire", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaire)
            Me.columnEcart_methd_inv_paire = New Global.System.Data.DataColumn("Ecart_methd_inv_paire", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEcart_methd_inv_paire)
            Me.columnM_ind_point = New Global.System.Data.DataColumn("M_ind_point", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnM_ind_point)
            Me.columnEcart_methd_inv_valPoint = New Global.System.Data.DataColumn("Ecart_methd_inv_valPoint", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEcart_methd_inv_valPoint)
            Me.columnRegle_trois = New Global.System.Data.DataColumn("Regle_trois", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRegle_trois)
            Me.columnEcart_methd_inv_RegTrois = New Global.System.Data.DataColumn("Ecart_methd_inv_RegTrois", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEcart_methd_inv_RegTrois)
            Me.columnsdoss_methode_estimation_desc = New Global.System.Data.DataColumn("sdoss_methode_estimation_desc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_methode_estimation_desc)
            Me.columnsdoss_methode_estimation = New Global.System.Data.DataColumn("sdoss_methode_estimation", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_methode_estimation)
            Me.columnmethd_globl_m = New Global.System.Data.DataColumn("methd_globl_m", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmethd_globl_m)
            Me.columnmethd_globl_b = New Global.System.Data.DataColumn("methd_globl_b", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmethd_globl_b)
            Me.columnDossiersID.AllowDBNull = false
            Me.columndoss_nom_entreprise.AllowDBNull = false
            Me.columndoss_nom_entreprise.MaxLength = 75
            Me.columndoss_nom_groupe.MaxLength = 75
            Me.columnsdoss_type.MaxLength = 6
            Me.columnsdoss_type_desc.ReadOnly = true
            Me.columnsdoss_type_desc.MaxLength = 2147483647
            Me.columnsdoss_taille_entreprise_desc.ReadOnly = true
            Me.columnsdoss_taille_entreprise_desc.MaxLength = 2147483647
            Me.columnSous_dossierID.AllowDBNull = false
            Me.columncateg_nom.MaxLength = 75
            Me.columnEcart_methd_globl.ReadOnly = true
            Me.columnEcart_methd_inv_paire.ReadOnly = true
            Me.columnEcart_methd_inv_valPoint.ReadOnly = true
            Me.columnEcart_methd_inv_RegTrois.ReadOnly = true
            Me.columnsdoss_methode_estimation_desc.ReadOnly = true
            Me.columnsdoss_methode_estimation_desc.MaxLength = 20
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewV_estimationDesEcartsSommaireRow() As V_estimationDesEcartsSommaireRow
            Return CType(Me.NewRow,V_estimationDesEcartsSommaireRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_estimationDesEcartsSommaireRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_estimationDesEcartsSommaireRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent V_estimationDesEcartsSommaireRowChanged(Me, New V_estimationDesEcartsSommaireRowChangeEvent(CType(e.Row,V_estimationDesEcartsSommaireRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent V_estimationDesEcartsSommaireRowChanging(Me, New V_estimationDesEcartsSommaireRowChangeEvent(CType(e.Row,V_estimationDesEcartsSommaireRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent V_estimationDesEcartsSommaireRowDeleted(Me, New V_estimationDesEcartsSommaireRowChangeEvent(CType(e.Row,V_estimationDesEcartsSommaireRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent V_estimationDesEcartsSommaireRowDeleting(Me, New V_estimationDesEcartsSommaireRowChangeEvent(CType(e.Row,V_estimationDesEcartsSommaireRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveV_estimationDesEcartsSommaireRow(ByVal row As V_estimationDesEcartsSommaireRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As V_estimationDesEcartsSommaireDataSet = New V_estimationDesEcartsSommaireDataSet()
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
            attribute2.FixedValue = "V_estimationDesEcartsSommaireDataTable"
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
    Public Class V_estimationDesEcartsSommaireRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_estimationDesEcartsSommaire As V_estimationDesEcartsSommaireDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_estimationDesEcartsSommaire = CType(Me.Table,V_estimationDesEcartsSommaireDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DossiersID() As Integer
            Get
                Return CType(Me(Me.tableV_estimationDesEcartsSommaire.DossiersIDColumn),Integer)
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.DossiersIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property doss_nom_entreprise() As String
            Get
                Return CType(Me(Me.tableV_estimationDesEcartsSommaire.doss_nom_entrepriseColumn),String)
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.doss_nom_entrepriseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property doss_nom_groupe() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.doss_nom_groupeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'doss_nom_groupe' dans la table 'V_estimationDesEcartsSomma"& _ 
                            "ire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.doss_nom_groupeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_delai_real() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.sdoss_date_delai_realColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_delai_real' dans la table 'V_estimationDesEca"& _ 
                            "rtsSommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.sdoss_date_delai_realColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_effective() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.sdoss_date_effectiveColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_effective' dans la table 'V_estimationDesEcart"& _ 
                            "sSommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.sdoss_date_effectiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.sdoss_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_type' dans la table 'V_estimationDesEcartsSommaire"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.sdoss_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_type_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.sdoss_type_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_type_desc' dans la table 'V_estimationDesEcartsSomm"& _ 
                            "aire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.sdoss_type_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_taille_entreprise() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.sdoss_taille_entrepriseColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_taille_entreprise' dans la table 'V_estimationDesEc"& _ 
                            "artsSommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.sdoss_taille_entrepriseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_taille_entreprise_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.sdoss_taille_entreprise_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_taille_entreprise_desc' dans la table 'V_estimation"& _ 
                            "DesEcartsSommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.sdoss_taille_entreprise_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableV_estimationDesEcartsSommaire.Sous_dossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Expr1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.Expr1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Expr1' dans la table 'V_estimationDesEcartsSommaire' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.Expr1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_empl_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.categ_empl_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_empl_ID' dans la table 'V_estimationDesEcartsSomma"& _ 
                            "ire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.categ_empl_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_num() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.categ_numColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_num' dans la table 'V_estimationDesEcartsSommaire"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.categ_numColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_nom() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.categ_nomColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_nom' dans la table 'V_estimationDesEcartsSommaire"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.categ_nomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_valeur_pontg() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.categ_valeur_pontgColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_valeur_pontg' dans la table 'V_estimationDesEcarts"& _ 
                            "Sommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.categ_valeur_pontgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_choix_mod_ind() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.categ_choix_mod_indColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_choix_mod_ind' dans la table 'V_estimationDesEcarts"& _ 
                            "Sommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.categ_choix_mod_indColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_taux_horaire() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.categ_taux_horaireColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_taux_horaire' dans la table 'V_estimationDesEcarts"& _ 
                            "Sommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.categ_taux_horaireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Renum_glob() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.Renum_globColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Renum_glob' dans la table 'V_estimationDesEcartsSommaire"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.Renum_globColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property methd_globl_taux_calcl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.methd_globl_taux_calclColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'methd_globl_taux_calcl' dans la table 'V_estimationDesEca"& _ 
                            "rtsSommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.methd_globl_taux_calclColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_globl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_globlColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_globl' dans la table 'V_estimationDesEcartsS"& _ 
                            "ommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_globlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Paire() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.PaireColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Paire' dans la table 'V_estimationDesEcartsSommaire' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.PaireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_inv_paire() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_paireColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_inv_paire' dans la table 'V_estimationDesEcar"& _ 
                            "tsSommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_paireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M_ind_point() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.M_ind_pointColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'M_ind_point' dans la table 'V_estimationDesEcartsSommaire"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.M_ind_pointColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_inv_valPoint() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_valPointColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_inv_valPoint' dans la table 'V_estimationDesE"& _ 
                            "cartsSommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_valPointColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Regle_trois() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.Regle_troisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Regle_trois' dans la table 'V_estimationDesEcartsSomma"& _ 
                            "ire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.Regle_troisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_inv_RegTrois() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_RegTroisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_inv_RegTrois' dans la table 'V_estimationDesE"& _ 
                            "cartsSommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_RegTroisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_methode_estimation_desc() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.sdoss_methode_estimation_descColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_methode_estimation_desc' dans la table 'V_estimatio"& _ 
                            "nDesEcartsSommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.sdoss_methode_estimation_descColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_methode_estimation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.sdoss_methode_estimationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_methode_estimation' dans la table 'V_estimationDesEc"& _ 
                            "artsSommaire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.sdoss_methode_estimationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property methd_globl_m() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.methd_globl_mColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'methd_globl_m' dans la table 'V_estimationDesEcartsSomma"& _ 
                            "ire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.methd_globl_mColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property methd_globl_b() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_estimationDesEcartsSommaire.methd_globl_bColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'methd_globl_b' dans la table 'V_estimationDesEcartsSomma"& _ 
                            "ire' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_estimationDesEcartsSommaire.methd_globl_bColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isdoss_nom_groupeNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.doss_nom_groupeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setdoss_nom_groupeNull()
            Me(Me.tableV_estimationDesEcartsSommaire.doss_nom_groupeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_delai_realNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.sdoss_date_delai_realColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_delai_realNull()
            Me(Me.tableV_estimationDesEcartsSommaire.sdoss_date_delai_realColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_effectiveNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.sdoss_date_effectiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_effectiveNull()
            Me(Me.tableV_estimationDesEcartsSommaire.sdoss_date_effectiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_typeNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.sdoss_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_typeNull()
            Me(Me.tableV_estimationDesEcartsSommaire.sdoss_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_type_descNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.sdoss_type_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_type_descNull()
            Me(Me.tableV_estimationDesEcartsSommaire.sdoss_type_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_taille_entrepriseNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.sdoss_taille_entrepriseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_taille_entrepriseNull()
            Me(Me.tableV_estimationDesEcartsSommaire.sdoss_taille_entrepriseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_taille_entreprise_descNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.sdoss_taille_entreprise_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_taille_entreprise_descNull()
            Me(Me.tableV_estimationDesEcartsSommaire.sdoss_taille_entreprise_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.Expr1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetExpr1Null()
            Me(Me.tableV_estimationDesEcartsSommaire.Expr1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_empl_IDNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.categ_empl_IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_empl_IDNull()
            Me(Me.tableV_estimationDesEcartsSommaire.categ_empl_IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_numNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.categ_numColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_numNull()
            Me(Me.tableV_estimationDesEcartsSommaire.categ_numColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_nomNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.categ_nomColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_nomNull()
            Me(Me.tableV_estimationDesEcartsSommaire.categ_nomColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_valeur_pontgNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.categ_valeur_pontgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_valeur_pontgNull()
            Me(Me.tableV_estimationDesEcartsSommaire.categ_valeur_pontgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_choix_mod_indNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.categ_choix_mod_indColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_choix_mod_indNull()
            Me(Me.tableV_estimationDesEcartsSommaire.categ_choix_mod_indColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_taux_horaireNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.categ_taux_horaireColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_taux_horaireNull()
            Me(Me.tableV_estimationDesEcartsSommaire.categ_taux_horaireColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRenum_globNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.Renum_globColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRenum_globNull()
            Me(Me.tableV_estimationDesEcartsSommaire.Renum_globColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismethd_globl_taux_calclNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.methd_globl_taux_calclColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmethd_globl_taux_calclNull()
            Me(Me.tableV_estimationDesEcartsSommaire.methd_globl_taux_calclColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_globlNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_globlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_globlNull()
            Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_globlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaireNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.PaireColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaireNull()
            Me(Me.tableV_estimationDesEcartsSommaire.PaireColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_inv_paireNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_paireColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_inv_paireNull()
            Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_paireColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsM_ind_pointNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.M_ind_pointColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetM_ind_pointNull()
            Me(Me.tableV_estimationDesEcartsSommaire.M_ind_pointColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_inv_valPointNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_valPointColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_inv_valPointNull()
            Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_valPointColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRegle_troisNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.Regle_troisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRegle_troisNull()
            Me(Me.tableV_estimationDesEcartsSommaire.Regle_troisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_inv_RegTroisNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_RegTroisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_inv_RegTroisNull()
            Me(Me.tableV_estimationDesEcartsSommaire.Ecart_methd_inv_RegTroisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_methode_estimation_descNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.sdoss_methode_estimation_descColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_methode_estimation_descNull()
            Me(Me.tableV_estimationDesEcartsSommaire.sdoss_methode_estimation_descColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_methode_estimationNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.sdoss_methode_estimationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_methode_estimationNull()
            Me(Me.tableV_estimationDesEcartsSommaire.sdoss_methode_estimationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismethd_globl_mNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.methd_globl_mColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmethd_globl_mNull()
            Me(Me.tableV_estimationDesEcartsSommaire.methd_globl_mColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismethd_globl_bNull() As Boolean
            Return Me.IsNull(Me.tableV_estimationDesEcartsSommaire.methd_globl_bColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmethd_globl_bNull()
            Me(Me.tableV_estimationDesEcartsSommaire.methd_globl_bColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class V_estimationDesEcartsSommaireRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As V_estimationDesEcartsSommaireRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As V_estimationDesEcartsSommaireRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As V_estimationDesEcartsSommaireRow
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
