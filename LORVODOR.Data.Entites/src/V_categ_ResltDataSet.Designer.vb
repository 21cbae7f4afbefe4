Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("V_categ_ResltDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class V_categ_ResltDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_categ_Reslt As V_categ_ResltDataTable
    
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
            If (Not (ds.Tables("V_categ_Reslt")) Is Nothing) Then
                MyBase.Tables.Add(New V_categ_ResltDataTable(ds.Tables("V_categ_Reslt")))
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
    Public ReadOnly Property V_categ_Reslt() As V_categ_ResltDataTable
        Get
            Return Me.tableV_categ_Reslt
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
        Dim cln As V_categ_ResltDataSet = CType(MyBase.Clone,V_categ_ResltDataSet)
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
            If (Not (ds.Tables("V_categ_Reslt")) Is Nothing) Then
                MyBase.Tables.Add(New V_categ_ResltDataTable(ds.Tables("V_categ_Reslt")))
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
        Me.tableV_categ_Reslt = CType(MyBase.Tables("V_categ_Reslt"),V_categ_ResltDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_categ_Reslt) Is Nothing) Then
                Me.tableV_categ_Reslt.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "V_categ_ResltDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_categ_ResltDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableV_categ_Reslt = New V_categ_ResltDataTable()
        MyBase.Tables.Add(Me.tableV_categ_Reslt)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_categ_Reslt() As Boolean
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
        Dim ds As V_categ_ResltDataSet = New V_categ_ResltDataSet()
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
    Public Delegate Sub V_categ_ResltRowChangeEventHandler(ByVal sender As Object, ByVal e As V_categ_ResltRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class V_categ_ResltDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_categ_ResltRow)
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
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
        
        Private columnEcart_methd_globlAffiche As Global.System.Data.DataColumn
        
        Private columnEcart_methd_inv_paireAffiche As Global.System.Data.DataColumn
        
        Private columnEcart_methd_inv_valPointAffiche As Global.System.Data.DataColumn
        
        Private columnEcart_methd_inv_RegTroisAffiche As Global.System.Data.DataColumn
        
        Private columncomparateurValPtLong As Global.System.Data.DataColumn
        
        Private columncomparateurRegle3Long As Global.System.Data.DataColumn
        
        Private columncomparateurCourt As Global.System.Data.DataColumn
        
        Private columncomparateurLong As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "V_categ_Reslt"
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
        Public ReadOnly Property Ecart_methd_globlAfficheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEcart_methd_globlAffiche
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Ecart_methd_inv_paireAfficheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEcart_methd_inv_paireAffiche
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Ecart_methd_inv_valPointAfficheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEcart_methd_inv_valPointAffiche
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Ecart_methd_inv_RegTroisAfficheColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEcart_methd_inv_RegTroisAffiche
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property comparateurValPtLongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomparateurValPtLong
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property comparateurRegle3LongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomparateurRegle3Long
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property comparateurCourtColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomparateurCourt
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property comparateurLongColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncomparateurLong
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_categ_ResltRow
            Get
                Return CType(Me.Rows(index),V_categ_ResltRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_categ_ResltRowChanging As V_categ_ResltRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_categ_ResltRowChanged As V_categ_ResltRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_categ_ResltRowDeleting As V_categ_ResltRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_categ_ResltRowDeleted As V_categ_ResltRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddV_categ_ResltRow(ByVal row As V_categ_ResltRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddV_categ_ResltRow( _
                    ByVal Sous_dossierID As Integer,  _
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
                    ByVal Ecart_methd_globlAffiche As String,  _
                    ByVal Ecart_methd_inv_paireAffiche As String,  _
                    ByVal Ecart_methd_inv_valPointAffiche As String,  _
                    ByVal Ecart_methd_inv_RegTroisAffiche As String,  _
                    ByVal comparateurValPtLong As String,  _
                    ByVal comparateurRegle3Long As String,  _
                    ByVal comparateurCourt As String,  _
                    ByVal comparateurLong As String) As V_categ_ResltRow
            Dim rowV_categ_ResltRow As V_categ_ResltRow = CType(Me.NewRow,V_categ_ResltRow)
            Dim columnValuesArray() As Object = New Object() {Sous_dossierID, categ_empl_ID, categ_num, categ_nom, categ_valeur_pontg, categ_choix_mod_ind, categ_taux_horaire, Renum_glob, methd_globl_taux_calcl, Ecart_methd_globl, Paire, Ecart_methd_inv_paire, M_ind_point, Ecart_methd_inv_valPoint, Regle_trois, Ecart_methd_inv_RegTrois, Ecart_methd_globlAffiche, Ecart_methd_inv_paireAffiche, Ecart_methd_inv_valPointAffiche, Ecart_methd_inv_RegTroisAffiche, comparateurValPtLong, comparateurRegle3Long, comparateurCourt, comparateurLong}
            rowV_categ_ResltRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowV_categ_ResltRow)
            Return rowV_categ_ResltRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindBycateg_empl_ID(ByVal categ_empl_ID As Integer) As V_categ_ResltRow
            Return CType(Me.Rows.Find(New Object() {categ_empl_ID}),V_categ_ResltRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_categ_ResltDataTable = CType(MyBase.Clone,V_categ_ResltDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_categ_ResltDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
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
            Me.columnEcart_methd_globlAffiche = MyBase.Columns("Ecart_methd_globlAffiche")
            Me.columnEcart_methd_inv_paireAffiche = MyBase.Columns("Ecart_methd_inv_paireAffiche")
            Me.columnEcart_methd_inv_valPointAffiche = MyBase.Columns("Ecart_methd_inv_valPointAffiche")
            Me.columnEcart_methd_inv_RegTroisAffiche = MyBase.Columns("Ecart_methd_inv_RegTroisAffiche")
            Me.columncomparateurValPtLong = MyBase.Columns("comparateurValPtLong")
            Me.columncomparateurRegle3Long = MyBase.Columns("comparateurRegle3Long")
            Me.columncomparateurCourt = MyBase.Columns("comparateurCourt")
            Me.columncomparateurLong = MyBase.Columns("comparateurLong")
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
            Me.columnEcart_methd_globlAffiche = New Global.System.Data.DataColumn("Ecart_methd_globlAffiche", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEcart_methd_globlAffiche)
            Me.columnEcart_methd_inv_paireAffiche = New Global.System.Data.DataColumn("Ecart_methd_inv_paireAffiche", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEcart_methd_inv_paireAffiche)
            Me.columnEcart_methd_inv_valPointAffiche = New Global.System.Data.DataColumn("Ecart_methd_inv_valPointAffiche", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEcart_methd_inv_valPointAffiche)
            Me.columnEcart_methd_inv_RegTroisAffiche = New Global.System.Data.DataColumn("Ecart_methd_inv_RegTroisAffiche", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEcart_methd_inv_RegTroisAffiche)
            Me.columncomparateurValPtLong = New Global.System.Data.DataColumn("comparateurValPtLong", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomparateurValPtLong)
            Me.columncomparateurRegle3Long = New Global.System.Data.DataColumn("comparateurRegle3Long", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomparateurRegle3Long)
            Me.columncomparateurCourt = New Global.System.Data.DataColumn("comparateurCourt", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomparateurCourt)
            Me.columncomparateurLong = New Global.System.Data.DataColumn("comparateurLong", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncomparateurLong)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columncateg_empl_ID}, true))
            Me.columnSous_dossierID.AllowDBNull = false
            Me.columncateg_empl_ID.AllowDBNull = false
            Me.columncateg_empl_ID.Unique = true
            Me.columncateg_nom.AllowDBNull = false
            Me.columncateg_nom.MaxLength = 75
            Me.columncateg_taux_horaire.AllowDBNull = false
            Me.columnEcart_methd_globl.ReadOnly = true
            Me.columnEcart_methd_inv_paire.ReadOnly = true
            Me.columnEcart_methd_inv_valPoint.ReadOnly = true
            Me.columnEcart_methd_inv_RegTrois.ReadOnly = true
            Me.columnEcart_methd_globlAffiche.ReadOnly = true
            Me.columnEcart_methd_globlAffiche.MaxLength = 10
            Me.columnEcart_methd_inv_paireAffiche.ReadOnly = true
            Me.columnEcart_methd_inv_paireAffiche.MaxLength = 10
            Me.columnEcart_methd_inv_valPointAffiche.ReadOnly = true
            Me.columnEcart_methd_inv_valPointAffiche.MaxLength = 10
            Me.columnEcart_methd_inv_RegTroisAffiche.ReadOnly = true
            Me.columnEcart_methd_inv_RegTroisAffiche.MaxLength = 10
            Me.columncomparateurValPtLong.ReadOnly = true
            Me.columncomparateurValPtLong.MaxLength = 3000
            Me.columncomparateurRegle3Long.ReadOnly = true
            Me.columncomparateurRegle3Long.MaxLength = 3000
            Me.columncomparateurCourt.ReadOnly = true
            Me.columncomparateurCourt.MaxLength = 3003
            Me.columncomparateurLong.ReadOnly = true
            Me.columncomparateurLong.MaxLength = 3000
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewV_categ_ResltRow() As V_categ_ResltRow
            Return CType(Me.NewRow,V_categ_ResltRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_categ_ResltRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_categ_ResltRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.V_categ_ResltRowChangedEvent) Is Nothing) Then
                RaiseEvent V_categ_ResltRowChanged(Me, New V_categ_ResltRowChangeEvent(CType(e.Row,V_categ_ResltRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.V_categ_ResltRowChangingEvent) Is Nothing) Then
                RaiseEvent V_categ_ResltRowChanging(Me, New V_categ_ResltRowChangeEvent(CType(e.Row,V_categ_ResltRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.V_categ_ResltRowDeletedEvent) Is Nothing) Then
                RaiseEvent V_categ_ResltRowDeleted(Me, New V_categ_ResltRowChangeEvent(CType(e.Row,V_categ_ResltRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.V_categ_ResltRowDeletingEvent) Is Nothing) Then
                RaiseEvent V_categ_ResltRowDeleting(Me, New V_categ_ResltRowChangeEvent(CType(e.Row,V_categ_ResltRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveV_categ_ResltRow(ByVal row As V_categ_ResltRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As V_categ_ResltDataSet = New V_categ_ResltDataSet()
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
            attribute2.FixedValue = "V_categ_ResltDataTable"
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
    Public Class V_categ_ResltRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_categ_Reslt As V_categ_ResltDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_categ_Reslt = CType(Me.Table,V_categ_ResltDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableV_categ_Reslt.Sous_dossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_empl_ID() As Integer
            Get
                Return CType(Me(Me.tableV_categ_Reslt.categ_empl_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableV_categ_Reslt.categ_empl_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_num() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.categ_numColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_num' dans la table 'V_categ_Reslt' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.categ_numColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_nom() As String
            Get
                Return CType(Me(Me.tableV_categ_Reslt.categ_nomColumn),String)
            End Get
            Set
                Me(Me.tableV_categ_Reslt.categ_nomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_valeur_pontg() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.categ_valeur_pontgColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_valeur_pontg' dans la table 'V_categ_Reslt' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.categ_valeur_pontgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_choix_mod_ind() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.categ_choix_mod_indColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_choix_mod_ind' dans la table 'V_categ_Reslt' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.categ_choix_mod_indColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_taux_horaire() As Decimal
            Get
                Return CType(Me(Me.tableV_categ_Reslt.categ_taux_horaireColumn),Decimal)
            End Get
            Set
                Me(Me.tableV_categ_Reslt.categ_taux_horaireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Renum_glob() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.Renum_globColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Renum_glob' dans la table 'V_categ_Reslt' est DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Renum_globColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property methd_globl_taux_calcl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.methd_globl_taux_calclColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'methd_globl_taux_calcl' dans la table 'V_categ_Reslt' "& _ 
                            "est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.methd_globl_taux_calclColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_globl() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.Ecart_methd_globlColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_globl' dans la table 'V_categ_Reslt' est D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Ecart_methd_globlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Paire() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.PaireColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Paire' dans la table 'V_categ_Reslt' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.PaireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_inv_paire() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.Ecart_methd_inv_paireColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_inv_paire' dans la table 'V_categ_Reslt' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Ecart_methd_inv_paireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property M_ind_point() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.M_ind_pointColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'M_ind_point' dans la table 'V_categ_Reslt' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.M_ind_pointColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_inv_valPoint() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.Ecart_methd_inv_valPointColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_inv_valPoint' dans la table 'V_categ_Reslt'"& _ 
                            " est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Ecart_methd_inv_valPointColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Regle_trois() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.Regle_troisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Regle_trois' dans la table 'V_categ_Reslt' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Regle_troisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_inv_RegTrois() As Double
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.Ecart_methd_inv_RegTroisColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_inv_RegTrois' dans la table 'V_categ_Reslt'"& _ 
                            " est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Ecart_methd_inv_RegTroisColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_globlAffiche() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.Ecart_methd_globlAfficheColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_globlAffiche' dans la table 'V_categ_Resl"& _ 
                            "t' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Ecart_methd_globlAfficheColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_inv_paireAffiche() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.Ecart_methd_inv_paireAfficheColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_inv_paireAffiche' dans la table 'V_categ_R"& _ 
                            "eslt' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Ecart_methd_inv_paireAfficheColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_inv_valPointAffiche() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.Ecart_methd_inv_valPointAfficheColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_inv_valPointAffiche' dans la table 'V_categ"& _ 
                            "_Reslt' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Ecart_methd_inv_valPointAfficheColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Ecart_methd_inv_RegTroisAffiche() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.Ecart_methd_inv_RegTroisAfficheColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Ecart_methd_inv_RegTroisAffiche' dans la table 'V_categ"& _ 
                            "_Reslt' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.Ecart_methd_inv_RegTroisAfficheColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property comparateurValPtLong() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.comparateurValPtLongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'comparateurValPtLong' dans la table 'V_categ_Reslt' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.comparateurValPtLongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property comparateurRegle3Long() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.comparateurRegle3LongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'comparateurRegle3Long' dans la table 'V_categ_Reslt' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.comparateurRegle3LongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property comparateurCourt() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.comparateurCourtColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'comparateurCourt' dans la table 'V_categ_Reslt' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.comparateurCourtColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property comparateurLong() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_Reslt.comparateurLongColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'comparateurLong' dans la table 'V_categ_Reslt' est DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_Reslt.comparateurLongColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_numNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.categ_numColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_numNull()
            Me(Me.tableV_categ_Reslt.categ_numColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_valeur_pontgNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.categ_valeur_pontgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_valeur_pontgNull()
            Me(Me.tableV_categ_Reslt.categ_valeur_pontgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_choix_mod_indNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.categ_choix_mod_indColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_choix_mod_indNull()
            Me(Me.tableV_categ_Reslt.categ_choix_mod_indColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRenum_globNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.Renum_globColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRenum_globNull()
            Me(Me.tableV_categ_Reslt.Renum_globColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Ismethd_globl_taux_calclNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.methd_globl_taux_calclColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setmethd_globl_taux_calclNull()
            Me(Me.tableV_categ_Reslt.methd_globl_taux_calclColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_globlNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.Ecart_methd_globlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_globlNull()
            Me(Me.tableV_categ_Reslt.Ecart_methd_globlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaireNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.PaireColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaireNull()
            Me(Me.tableV_categ_Reslt.PaireColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_inv_paireNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.Ecart_methd_inv_paireColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_inv_paireNull()
            Me(Me.tableV_categ_Reslt.Ecart_methd_inv_paireColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsM_ind_pointNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.M_ind_pointColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetM_ind_pointNull()
            Me(Me.tableV_categ_Reslt.M_ind_pointColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_inv_valPointNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.Ecart_methd_inv_valPointColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_inv_valPointNull()
            Me(Me.tableV_categ_Reslt.Ecart_methd_inv_valPointColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsRegle_troisNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.Regle_troisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetRegle_troisNull()
            Me(Me.tableV_categ_Reslt.Regle_troisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_inv_RegTroisNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.Ecart_methd_inv_RegTroisColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_inv_RegTroisNull()
            Me(Me.tableV_categ_Reslt.Ecart_methd_inv_RegTroisColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_globlAfficheNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.Ecart_methd_globlAfficheColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_globlAfficheNull()
            Me(Me.tableV_categ_Reslt.Ecart_methd_globlAfficheColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_inv_paireAfficheNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.Ecart_methd_inv_paireAfficheColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_inv_paireAfficheNull()
            Me(Me.tableV_categ_Reslt.Ecart_methd_inv_paireAfficheColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_inv_valPointAfficheNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.Ecart_methd_inv_valPointAfficheColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_inv_valPointAfficheNull()
            Me(Me.tableV_categ_Reslt.Ecart_methd_inv_valPointAfficheColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsEcart_methd_inv_RegTroisAfficheNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.Ecart_methd_inv_RegTroisAfficheColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetEcart_methd_inv_RegTroisAfficheNull()
            Me(Me.tableV_categ_Reslt.Ecart_methd_inv_RegTroisAfficheColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscomparateurValPtLongNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.comparateurValPtLongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcomparateurValPtLongNull()
            Me(Me.tableV_categ_Reslt.comparateurValPtLongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscomparateurRegle3LongNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.comparateurRegle3LongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcomparateurRegle3LongNull()
            Me(Me.tableV_categ_Reslt.comparateurRegle3LongColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscomparateurCourtNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.comparateurCourtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcomparateurCourtNull()
            Me(Me.tableV_categ_Reslt.comparateurCourtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IscomparateurLongNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_Reslt.comparateurLongColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetcomparateurLongNull()
            Me(Me.tableV_categ_Reslt.comparateurLongColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class V_categ_ResltRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As V_categ_ResltRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As V_categ_ResltRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As V_categ_ResltRow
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
