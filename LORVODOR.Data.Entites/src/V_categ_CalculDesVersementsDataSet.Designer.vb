'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("V_categ_CalculDesVersementsDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class V_categ_CalculDesVersementsDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableV_categ_CalculDesVersements As V_categ_CalculDesVersementsDataTable
    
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
            If (Not (ds.Tables("V_categ_CalculDesVersements")) Is Nothing) Then
                MyBase.Tables.Add(New V_categ_CalculDesVersementsDataTable(ds.Tables("V_categ_CalculDesVersements")))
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
    Public ReadOnly Property V_categ_CalculDesVersements() As V_categ_CalculDesVersementsDataTable
        Get
            Return Me.tableV_categ_CalculDesVersements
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
        Dim cln As V_categ_CalculDesVersementsDataSet = CType(MyBase.Clone,V_categ_CalculDesVersementsDataSet)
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
            If (Not (ds.Tables("V_categ_CalculDesVersements")) Is Nothing) Then
                MyBase.Tables.Add(New V_categ_CalculDesVersementsDataTable(ds.Tables("V_categ_CalculDesVersements")))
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
        Me.tableV_categ_CalculDesVersements = CType(MyBase.Tables("V_categ_CalculDesVersements"),V_categ_CalculDesVersementsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableV_categ_CalculDesVersements) Is Nothing) Then
                Me.tableV_categ_CalculDesVersements.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "V_categ_CalculDesVersementsDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/V_categ_CalculDesVersementsDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableV_categ_CalculDesVersements = New V_categ_CalculDesVersementsDataTable()
        MyBase.Tables.Add(Me.tableV_categ_CalculDesVersements)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeV_categ_CalculDesVersements() As Boolean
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
        Dim ds As V_categ_CalculDesVersementsDataSet = New V_categ_CalculDesVersementsDataSet()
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
    Public Delegate Sub V_categ_CalculDesVersementsRowChangeEventHandler(ByVal sender As Object, ByVal e As V_categ_CalculDesVersementsRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class V_categ_CalculDesVersementsDataTable
        Inherits Global.System.Data.TypedTableBase(Of V_categ_CalculDesVersementsRow)
        
        Private columncateg_num As Global.System.Data.DataColumn
        
        Private columncateg_nom As Global.System.Data.DataColumn
        
        Private columncateg_remun_globale As Global.System.Data.DataColumn
        
        Private columncateg_ecart_calc_dollar As Global.System.Data.DataColumn
        
        Private columncateg_ecart_calc_pourcen As Global.System.Data.DataColumn
        
        Private columncateg_nbr_versement As Global.System.Data.DataColumn
        
        Private columnsdoss_date_premier_versement As Global.System.Data.DataColumn
        
        Private columncalcul_versement As Global.System.Data.DataColumn
        
        Private columncateg_empl_ID As Global.System.Data.DataColumn
        
        Private columnSous_dossierID As Global.System.Data.DataColumn
        
        Private columncateg_taux_horaire As Global.System.Data.DataColumn
        
        Private columncateg_choix_mod_ind As Global.System.Data.DataColumn
        
        Private columncateg_resp_semb As Global.System.Data.DataColumn
        
        Private columncateg_taux_unique As Global.System.Data.DataColumn
        
        Private columncateg_meme_echelle As Global.System.Data.DataColumn
        
        Private columncateg_progression As Global.System.Data.DataColumn
        
        Private columncateg_flex_av_semb As Global.System.Data.DataColumn
        
        Private columncateg_justification As Global.System.Data.DataColumn
        
        Private columncateg_nbr_femme As Global.System.Data.DataColumn
        
        Private columncateg_nbr_homme As Global.System.Data.DataColumn
        
        Private columncateg_stereotype As Global.System.Data.DataColumn
        
        Private columncateg_historique As Global.System.Data.DataColumn
        
        Private columncateg_pourcen_effectif As Global.System.Data.DataColumn
        
        Private columncateg_decis_predomin As Global.System.Data.DataColumn
        
        Private columncateg_just_decis_predomin As Global.System.Data.DataColumn
        
        Private columncateg_valeur_pontg As Global.System.Data.DataColumn
        
        Private columngroupe_avantage_id As Global.System.Data.DataColumn
        
        Private columncateg_remun_flexible As Global.System.Data.DataColumn
        
        Private columncateg_avantage_pecun As Global.System.Data.DataColumn
        
        Private columncateg_ecart_autorise As Global.System.Data.DataColumn
        
        Private columncateg_just_ecart_autorise As Global.System.Data.DataColumn
        
        Private columnsdoss_mode_versement As Global.System.Data.DataColumn
        
        Private columnVersement_1 As Global.System.Data.DataColumn
        
        Private columnVersement_2 As Global.System.Data.DataColumn
        
        Private columnVersement_3 As Global.System.Data.DataColumn
        
        Private columnVersement_4 As Global.System.Data.DataColumn
        
        Private columnVersement_5 As Global.System.Data.DataColumn
        
        Private columnVersementAffiche_1 As Global.System.Data.DataColumn
        
        Private columnVersementAffiche_2 As Global.System.Data.DataColumn
        
        Private columnVersementAffiche_3 As Global.System.Data.DataColumn
        
        Private columnVersementAffiche_4 As Global.System.Data.DataColumn
        
        Private columnVersementAffiche_5 As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "V_categ_CalculDesVersements"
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
        Public ReadOnly Property categ_remun_globaleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_remun_globale
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_ecart_calc_dollarColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_ecart_calc_dollar
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_ecart_calc_pourcenColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_ecart_calc_pourcen
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_nbr_versementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_nbr_versement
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
        Public ReadOnly Property calcul_versementColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncalcul_versement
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
        Public ReadOnly Property Sous_dossierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSous_dossierID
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
        Public ReadOnly Property categ_choix_mod_indColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_choix_mod_ind
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_resp_sembColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_resp_semb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_taux_uniqueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_taux_unique
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_meme_echelleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_meme_echelle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_progressionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_progression
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_flex_av_sembColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_flex_av_semb
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_justificationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_justification
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_nbr_femmeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_nbr_femme
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_nbr_hommeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_nbr_homme
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_stereotypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_stereotype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_historiqueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_historique
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_pourcen_effectifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_pourcen_effectif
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
        Public ReadOnly Property categ_just_decis_predominColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_just_decis_predomin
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
        Public ReadOnly Property groupe_avantage_idColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngroupe_avantage_id
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_remun_flexibleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_remun_flexible
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_avantage_pecunColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_avantage_pecun
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_ecart_autoriseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_ecart_autorise
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property categ_just_ecart_autoriseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncateg_just_ecart_autorise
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
        Public ReadOnly Property Versement_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersement_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Versement_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersement_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Versement_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersement_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Versement_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersement_4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Versement_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersement_5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VersementAffiche_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersementAffiche_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VersementAffiche_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersementAffiche_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VersementAffiche_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersementAffiche_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VersementAffiche_4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersementAffiche_4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VersementAffiche_5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnVersementAffiche_5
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As V_categ_CalculDesVersementsRow
            Get
                Return CType(Me.Rows(index),V_categ_CalculDesVersementsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_categ_CalculDesVersementsRowChanging As V_categ_CalculDesVersementsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_categ_CalculDesVersementsRowChanged As V_categ_CalculDesVersementsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_categ_CalculDesVersementsRowDeleting As V_categ_CalculDesVersementsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event V_categ_CalculDesVersementsRowDeleted As V_categ_CalculDesVersementsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddV_categ_CalculDesVersementsRow(ByVal row As V_categ_CalculDesVersementsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddV_categ_CalculDesVersementsRow( _
                    ByVal categ_num As Integer,  _
                    ByVal categ_nom As String,  _
                    ByVal categ_remun_globale As Decimal,  _
                    ByVal categ_ecart_calc_dollar As Decimal,  _
                    ByVal categ_ecart_calc_pourcen As Decimal,  _
                    ByVal categ_nbr_versement As Integer,  _
                    ByVal sdoss_date_premier_versement As Date,  _
                    ByVal calcul_versement As Decimal,  _
                    ByVal categ_empl_ID As Integer,  _
                    ByVal Sous_dossierID As Integer,  _
                    ByVal categ_taux_horaire As Decimal,  _
                    ByVal categ_choix_mod_ind As Integer,  _
                    ByVal categ_resp_semb As Boolean,  _
                    ByVal categ_taux_unique As Boolean,  _
                    ByVal categ_meme_echelle As Boolean,  _
                    ByVal categ_progression As Boolean,  _
                    ByVal categ_flex_av_semb As Boolean,  _
                    ByVal categ_justification As String,  _
                    ByVal categ_nbr_femme As Integer,  _
                    ByVal categ_nbr_homme As Integer,  _
                    ByVal categ_stereotype As String,  _
                    ByVal categ_historique As String,  _
                    ByVal categ_pourcen_effectif As String,  _
                    ByVal categ_decis_predomin As String,  _
                    ByVal categ_just_decis_predomin As String,  _
                    ByVal categ_valeur_pontg As Integer,  _
                    ByVal groupe_avantage_id As Integer,  _
                    ByVal categ_remun_flexible As Decimal,  _
                    ByVal categ_avantage_pecun As Decimal,  _
                    ByVal categ_ecart_autorise As Decimal,  _
                    ByVal categ_just_ecart_autorise As String,  _
                    ByVal sdoss_mode_versement As String,  _
                    ByVal Versement_1 As Decimal,  _
                    ByVal Versement_2 As Decimal,  _
                    ByVal Versement_3 As Decimal,  _
                    ByVal Versement_4 As Decimal,  _
                    ByVal Versement_5 As Decimal,  _
                    ByVal VersementAffiche_1 As String,  _
                    ByVal VersementAffiche_2 As String,  _
                    ByVal VersementAffiche_3 As String,  _
                    ByVal VersementAffiche_4 As String,  _
                    ByVal VersementAffiche_5 As String) As V_categ_CalculDesVersementsRow
            Dim rowV_categ_CalculDesVersementsRow As V_categ_CalculDesVersementsRow = CType(Me.NewRow,V_categ_CalculDesVersementsRow)
            Dim columnValuesArray() As Object = New Object() {categ_num, categ_nom, categ_remun_globale, categ_ecart_calc_dollar, categ_ecart_calc_pourcen, categ_nbr_versement, sdoss_date_premier_versement, calcul_versement, categ_empl_ID, Sous_dossierID, categ_taux_horaire, categ_choix_mod_ind, categ_resp_semb, categ_taux_unique, categ_meme_echelle, categ_progression, categ_flex_av_semb, categ_justification, categ_nbr_femme, categ_nbr_homme, categ_stereotype, categ_historique, categ_pourcen_effectif, categ_decis_predomin, categ_just_decis_predomin, categ_valeur_pontg, groupe_avantage_id, categ_remun_flexible, categ_avantage_pecun, categ_ecart_autorise, categ_just_ecart_autorise, sdoss_mode_versement, Versement_1, Versement_2, Versement_3, Versement_4, Versement_5, VersementAffiche_1, VersementAffiche_2, VersementAffiche_3, VersementAffiche_4, VersementAffiche_5}
            rowV_categ_CalculDesVersementsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowV_categ_CalculDesVersementsRow)
            Return rowV_categ_CalculDesVersementsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindBycateg_empl_ID(ByVal categ_empl_ID As Integer) As V_categ_CalculDesVersementsRow
            Return CType(Me.Rows.Find(New Object() {categ_empl_ID}),V_categ_CalculDesVersementsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As V_categ_CalculDesVersementsDataTable = CType(MyBase.Clone,V_categ_CalculDesVersementsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New V_categ_CalculDesVersementsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columncateg_num = MyBase.Columns("categ_num")
            Me.columncateg_nom = MyBase.Columns("categ_nom")
            Me.columncateg_remun_globale = MyBase.Columns("categ_remun_globale")
            Me.columncateg_ecart_calc_dollar = MyBase.Columns("categ_ecart_calc_dollar")
            Me.columncateg_ecart_calc_pourcen = MyBase.Columns("categ_ecart_calc_pourcen")
            Me.columncateg_nbr_versement = MyBase.Columns("categ_nbr_versement")
            Me.columnsdoss_date_premier_versement = MyBase.Columns("sdoss_date_premier_versement")
            Me.columncalcul_versement = MyBase.Columns("calcul_versement")
            Me.columncateg_empl_ID = MyBase.Columns("categ_empl_ID")
            Me.columnSous_dossierID = MyBase.Columns("Sous_dossierID")
            Me.columncateg_taux_horaire = MyBase.Columns("categ_taux_horaire")
            Me.columncateg_choix_mod_ind = MyBase.Columns("categ_choix_mod_ind")
            Me.columncateg_resp_semb = MyBase.Columns("categ_resp_semb")
            Me.columncateg_taux_unique = MyBase.Columns("categ_taux_unique")
            Me.columncateg_meme_echelle = MyBase.Columns("categ_meme_echelle")
            Me.columncateg_progression = MyBase.Columns("categ_progression")
            Me.columncateg_flex_av_semb = MyBase.Columns("categ_flex_av_semb")
            Me.columncateg_justification = MyBase.Columns("categ_justification")
            Me.columncateg_nbr_femme = MyBase.Columns("categ_nbr_femme")
            Me.columncateg_nbr_homme = MyBase.Columns("categ_nbr_homme")
            Me.columncateg_stereotype = MyBase.Columns("categ_stereotype")
            Me.columncateg_historique = MyBase.Columns("categ_historique")
            Me.columncateg_pourcen_effectif = MyBase.Columns("categ_pourcen_effectif")
            Me.columncateg_decis_predomin = MyBase.Columns("categ_decis_predomin")
            Me.columncateg_just_decis_predomin = MyBase.Columns("categ_just_decis_predomin")
            Me.columncateg_valeur_pontg = MyBase.Columns("categ_valeur_pontg")
            Me.columngroupe_avantage_id = MyBase.Columns("groupe_avantage_id")
            Me.columncateg_remun_flexible = MyBase.Columns("categ_remun_flexible")
            Me.columncateg_avantage_pecun = MyBase.Columns("categ_avantage_pecun")
            Me.columncateg_ecart_autorise = MyBase.Columns("categ_ecart_autorise")
            Me.columncateg_just_ecart_autorise = MyBase.Columns("categ_just_ecart_autorise")
            Me.columnsdoss_mode_versement = MyBase.Columns("sdoss_mode_versement")
            Me.columnVersement_1 = MyBase.Columns("Versement_1")
            Me.columnVersement_2 = MyBase.Columns("Versement_2")
            Me.columnVersement_3 = MyBase.Columns("Versement_3")
            Me.columnVersement_4 = MyBase.Columns("Versement_4")
            Me.columnVersement_5 = MyBase.Columns("Versement_5")
            Me.columnVersementAffiche_1 = MyBase.Columns("VersementAffiche_1")
            Me.columnVersementAffiche_2 = MyBase.Columns("VersementAffiche_2")
            Me.columnVersementAffiche_3 = MyBase.Columns("VersementAffiche_3")
            Me.columnVersementAffiche_4 = MyBase.Columns("VersementAffiche_4")
            Me.columnVersementAffiche_5 = MyBase.Columns("VersementAffiche_5")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columncateg_num = New Global.System.Data.DataColumn("categ_num", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_num)
            Me.columncateg_nom = New Global.System.Data.DataColumn("categ_nom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_nom)
            Me.columncateg_remun_globale = New Global.System.Data.DataColumn("categ_remun_globale", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_remun_globale)
            Me.columncateg_ecart_calc_dollar = New Global.System.Data.DataColumn("categ_ecart_calc_dollar", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_ecart_calc_dollar)
            Me.columncateg_ecart_calc_pourcen = New Global.System.Data.DataColumn("categ_ecart_calc_pourcen", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_ecart_calc_pourcen)
            Me.columncateg_nbr_versement = New Global.System.Data.DataColumn("categ_nbr_versement", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_nbr_versement)
            Me.columnsdoss_date_premier_versement = New Global.System.Data.DataColumn("sdoss_date_premier_versement", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_premier_versement)
            Me.columncalcul_versement = New Global.System.Data.DataColumn("calcul_versement", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncalcul_versement)
            Me.columncateg_empl_ID = New Global.System.Data.DataColumn("categ_empl_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_empl_ID)
            Me.columnSous_dossierID = New Global.System.Data.DataColumn("Sous_dossierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSous_dossierID)
            Me.columncateg_taux_horaire = New Global.System.Data.DataColumn("categ_taux_horaire", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_taux_horaire)
            Me.columncateg_choix_mod_ind = New Global.System.Data.DataColumn("categ_choix_mod_ind", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_choix_mod_ind)
            Me.columncateg_resp_semb = New Global.System.Data.DataColumn("categ_resp_semb", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_resp_semb)
            Me.columncateg_taux_unique = New Global.System.Data.DataColumn("categ_taux_unique", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_taux_unique)
            Me.columncateg_meme_echelle = New Global.System.Data.DataColumn("categ_meme_echelle", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_meme_echelle)
            Me.columncateg_progression = New Global.System.Data.DataColumn("categ_progression", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_progression)
            Me.columncateg_flex_av_semb = New Global.System.Data.DataColumn("categ_flex_av_semb", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_flex_av_semb)
            Me.columncateg_justification = New Global.System.Data.DataColumn("categ_justification", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_justification)
            Me.columncateg_nbr_femme = New Global.System.Data.DataColumn("categ_nbr_femme", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_nbr_femme)
            Me.columncateg_nbr_homme = New Global.System.Data.DataColumn("categ_nbr_homme", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_nbr_homme)
            Me.columncateg_stereotype = New Global.System.Data.DataColumn("categ_stereotype", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_stereotype)
            Me.columncateg_historique = New Global.System.Data.DataColumn("categ_historique", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_historique)
            Me.columncateg_pourcen_effectif = New Global.System.Data.DataColumn("categ_pourcen_effectif", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_pourcen_effectif)
            Me.columncateg_decis_predomin = New Global.System.Data.DataColumn("categ_decis_predomin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_decis_predomin)
            Me.columncateg_just_decis_predomin = New Global.System.Data.DataColumn("categ_just_decis_predomin", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_just_decis_predomin)
            Me.columncateg_valeur_pontg = New Global.System.Data.DataColumn("categ_valeur_pontg", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_valeur_pontg)
            Me.columngroupe_avantage_id = New Global.System.Data.DataColumn("groupe_avantage_id", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngroupe_avantage_id)
            Me.columncateg_remun_flexible = New Global.System.Data.DataColumn("categ_remun_flexible", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_remun_flexible)
            Me.columncateg_avantage_pecun = New Global.System.Data.DataColumn("categ_avantage_pecun", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_avantage_pecun)
            Me.columncateg_ecart_autorise = New Global.System.Data.DataColumn("categ_ecart_autorise", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_ecart_autorise)
            Me.columncateg_just_ecart_autorise = New Global.System.Data.DataColumn("categ_just_ecart_autorise", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncateg_just_ecart_autorise)
            Me.columnsdoss_mode_versement = New Global.System.Data.DataColumn("sdoss_mode_versement", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_mode_versement)
            Me.columnVersement_1 = New Global.System.Data.DataColumn("Versement_1", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersement_1)
            Me.columnVersement_2 = New Global.System.Data.DataColumn("Versement_2", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersement_2)
            Me.columnVersement_3 = New Global.System.Data.DataColumn("Versement_3", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersement_3)
            Me.columnVersement_4 = New Global.System.Data.DataColumn("Versement_4", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersement_4)
            Me.columnVersement_5 = New Global.System.Data.DataColumn("Versement_5", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersement_5)
            Me.columnVersementAffiche_1 = New Global.System.Data.DataColumn("VersementAffiche_1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersementAffiche_1)
            Me.columnVersementAffiche_2 = New Global.System.Data.DataColumn("VersementAffiche_2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersementAffiche_2)
            Me.columnVersementAffiche_3 = New Global.System.Data.DataColumn("VersementAffiche_3", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersementAffiche_3)
            Me.columnVersementAffiche_4 = New Global.System.Data.DataColumn("VersementAffiche_4", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersementAffiche_4)
            Me.columnVersementAffiche_5 = New Global.System.Data.DataColumn("VersementAffiche_5", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVersementAffiche_5)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columncateg_empl_ID}, true))
            Me.columncateg_nom.AllowDBNull = false
            Me.columncateg_nom.MaxLength = 75
            Me.columncateg_remun_globale.ReadOnly = true
            Me.columncateg_ecart_calc_pourcen.ReadOnly = true
            Me.columncateg_nbr_versement.ReadOnly = true
            Me.columncalcul_versement.ReadOnly = true
            Me.columncateg_empl_ID.AllowDBNull = false
            Me.columncateg_empl_ID.Unique = true
            Me.columnSous_dossierID.AllowDBNull = false
            Me.columncateg_taux_horaire.AllowDBNull = false
            Me.columncateg_justification.MaxLength = 2147483647
            Me.columncateg_stereotype.MaxLength = 1
            Me.columncateg_historique.MaxLength = 1
            Me.columncateg_pourcen_effectif.MaxLength = 1
            Me.columncateg_decis_predomin.MaxLength = 1
            Me.columncateg_just_decis_predomin.MaxLength = 300
            Me.columncateg_just_ecart_autorise.MaxLength = 300
            Me.columnsdoss_mode_versement.MaxLength = 1
            Me.columnVersement_1.ReadOnly = true
            Me.columnVersement_2.ReadOnly = true
            Me.columnVersement_3.ReadOnly = true
            Me.columnVersement_4.ReadOnly = true
            Me.columnVersement_5.ReadOnly = true
            Me.columnVersementAffiche_1.ReadOnly = true
            Me.columnVersementAffiche_1.MaxLength = 29
            Me.columnVersementAffiche_2.ReadOnly = true
            Me.columnVersementAffiche_2.MaxLength = 29
            Me.columnVersementAffiche_3.ReadOnly = true
            Me.columnVersementAffiche_3.MaxLength = 29
            Me.columnVersementAffiche_4.ReadOnly = true
            Me.columnVersementAffiche_4.MaxLength = 29
            Me.columnVersementAffiche_5.ReadOnly = true
            Me.columnVersementAffiche_5.MaxLength = 29
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewV_categ_CalculDesVersementsRow() As V_categ_CalculDesVersementsRow
            Return CType(Me.NewRow,V_categ_CalculDesVersementsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New V_categ_CalculDesVersementsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(V_categ_CalculDesVersementsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent V_categ_CalculDesVersementsRowChanged(Me, New V_categ_CalculDesVersementsRowChangeEvent(CType(e.Row,V_categ_CalculDesVersementsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent V_categ_CalculDesVersementsRowChanging(Me, New V_categ_CalculDesVersementsRowChangeEvent(CType(e.Row,V_categ_CalculDesVersementsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent V_categ_CalculDesVersementsRowDeleted(Me, New V_categ_CalculDesVersementsRowChangeEvent(CType(e.Row,V_categ_CalculDesVersementsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent V_categ_CalculDesVersementsRowDeleting(Me, New V_categ_CalculDesVersementsRowChangeEvent(CType(e.Row,V_categ_CalculDesVersementsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveV_categ_CalculDesVersementsRow(ByVal row As V_categ_CalculDesVersementsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As V_categ_CalculDesVersementsDataSet = New V_categ_CalculDesVersementsDataSet()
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
            attribute2.FixedValue = "V_categ_CalculDesVersementsDataTable"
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
    Partial Public Class V_categ_CalculDesVersementsRow
        Inherits Global.System.Data.DataRow
        
        Private tableV_categ_CalculDesVersements As V_categ_CalculDesVersementsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableV_categ_CalculDesVersements = CType(Me.Table,V_categ_CalculDesVersementsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_num() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_numColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_num' dans la table 'V_categ_CalculDesVersements' "& _ 
                            "est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_numColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_nom() As String
            Get
                Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_nomColumn),String)
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_nomColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_remun_globale() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_remun_globaleColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_remun_globale' dans la table 'V_categ_CalculD"& _ 
                            "esVersements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_remun_globaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_ecart_calc_dollar() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_ecart_calc_dollarColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_ecart_calc_dollar' dans la table 'V_categ_Calcu"& _ 
                            "lDesVersements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_ecart_calc_dollarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_ecart_calc_pourcen() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_ecart_calc_pourcenColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_ecart_calc_pourcen' dans la table 'V_categ_Calcu"& _ 
                            "lDesVersements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_ecart_calc_pourcenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_nbr_versement() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_nbr_versementColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_nbr_versement' dans la table 'V_categ_CalculDes"& _ 
                            "Versements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_nbr_versementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_premier_versement() As Date
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.sdoss_date_premier_versementColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_premier_versement' dans la table 'V_categ_"& _ 
                            "CalculDesVersements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.sdoss_date_premier_versementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property calcul_versement() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.calcul_versementColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'calcul_versement' dans la table 'V_categ_CalculDesVers"& _ 
                            "ements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.calcul_versementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_empl_ID() As Integer
            Get
                Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_empl_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_empl_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableV_categ_CalculDesVersements.Sous_dossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_taux_horaire() As Decimal
            Get
                Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_taux_horaireColumn),Decimal)
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_taux_horaireColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_choix_mod_ind() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_choix_mod_indColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_choix_mod_ind' dans la table 'V_categ_CalculDes"& _ 
                            "Versements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_choix_mod_indColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_resp_semb() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_resp_sembColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_resp_semb' dans la table 'V_categ_CalculDesVers"& _ 
                            "ements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_resp_sembColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_taux_unique() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_taux_uniqueColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_taux_unique' dans la table 'V_categ_CalculDesVer"& _ 
                            "sements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_taux_uniqueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_meme_echelle() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_meme_echelleColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_meme_echelle' dans la table 'V_categ_CalculDesVe"& _ 
                            "rsements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_meme_echelleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_progression() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_progressionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_progression' dans la table 'V_categ_CalculDesVers"& _ 
                            "ements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_progressionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_flex_av_semb() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_flex_av_sembColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_flex_av_semb' dans la table 'V_categ_CalculDesVe"& _ 
                            "rsements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_flex_av_sembColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_justification() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_justificationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_justification' dans la table 'V_categ_CalculDesV"& _ 
                            "ersements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_justificationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_nbr_femme() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_nbr_femmeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_nbr_femme' dans la table 'V_categ_CalculDesVerse"& _ 
                            "ments' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_nbr_femmeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_nbr_homme() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_nbr_hommeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_nbr_homme' dans la table 'V_categ_CalculDesVers"& _ 
                            "ements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_nbr_hommeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_stereotype() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_stereotypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_stereotype' dans la table 'V_categ_CalculDesVe"& _ 
                            "rsements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_stereotypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_historique() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_historiqueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_historique' dans la table 'V_categ_CalculDesVers"& _ 
                            "ements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_historiqueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_pourcen_effectif() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_pourcen_effectifColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_pourcen_effectif' dans la table 'V_categ_CalculD"& _ 
                            "esVersements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_pourcen_effectifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_decis_predomin() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_decis_predominColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_decis_predomin' dans la table 'V_categ_CalculDes"& _ 
                            "Versements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_decis_predominColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_just_decis_predomin() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_just_decis_predominColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_just_decis_predomin' dans la table 'V_categ_Calcu"& _ 
                            "lDesVersements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_just_decis_predominColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_valeur_pontg() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_valeur_pontgColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_valeur_pontg' dans la table 'V_categ_CalculDesVers"& _ 
                            "ements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_valeur_pontgColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property groupe_avantage_id() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.groupe_avantage_idColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'groupe_avantage_id' dans la table 'V_categ_CalculDesVer"& _ 
                            "sements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.groupe_avantage_idColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_remun_flexible() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_remun_flexibleColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_remun_flexible' dans la table 'V_categ_CalculDes"& _ 
                            "Versements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_remun_flexibleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_avantage_pecun() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_avantage_pecunColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_avantage_pecun' dans la table 'V_categ_CalculDes"& _ 
                            "Versements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_avantage_pecunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_ecart_autorise() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_ecart_autoriseColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_ecart_autorise' dans la table 'V_categ_CalculDes"& _ 
                            "Versements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_ecart_autoriseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property categ_just_ecart_autorise() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.categ_just_ecart_autoriseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'categ_just_ecart_autorise' dans la table 'V_categ_Calcu"& _ 
                            "lDesVersements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.categ_just_ecart_autoriseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_mode_versement() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.sdoss_mode_versementColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_mode_versement' dans la table 'V_categ_CalculDesV"& _ 
                            "ersements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.sdoss_mode_versementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Versement_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.Versement_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Versement_1' dans la table 'V_categ_CalculDesVersement"& _ 
                            "s' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.Versement_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Versement_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.Versement_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Versement_2' dans la table 'V_categ_CalculDesVersement"& _ 
                            "s' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.Versement_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Versement_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.Versement_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Versement_3' dans la table 'V_categ_CalculDesVersement"& _ 
                            "s' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.Versement_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Versement_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.Versement_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Versement_4' dans la table 'V_categ_CalculDesVersement"& _ 
                            "s' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.Versement_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Versement_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.Versement_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Versement_5' dans la table 'V_categ_CalculDesVersement"& _ 
                            "s' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.Versement_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VersementAffiche_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'VersementAffiche_1' dans la table 'V_categ_CalculDesVe"& _ 
                            "rsements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VersementAffiche_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'VersementAffiche_2' dans la table 'V_categ_CalculDesVe"& _ 
                            "rsements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VersementAffiche_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'VersementAffiche_3' dans la table 'V_categ_CalculDesVe"& _ 
                            "rsements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VersementAffiche_4() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'VersementAffiche_4' dans la table 'V_categ_CalculDesVe"& _ 
                            "rsements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property VersementAffiche_5() As String
            Get
                Try 
                    Return CType(Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'VersementAffiche_5' dans la table 'V_categ_CalculDesVe"& _ 
                            "rsements' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_numNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_numColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_numNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_numColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_remun_globaleNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_remun_globaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_remun_globaleNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_remun_globaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_ecart_calc_dollarNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_ecart_calc_dollarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_ecart_calc_dollarNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_ecart_calc_dollarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_ecart_calc_pourcenNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_ecart_calc_pourcenColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_ecart_calc_pourcenNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_ecart_calc_pourcenColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_nbr_versementNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_nbr_versementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_nbr_versementNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_nbr_versementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_premier_versementNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.sdoss_date_premier_versementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_premier_versementNull()
            Me(Me.tableV_categ_CalculDesVersements.sdoss_date_premier_versementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscalcul_versementNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.calcul_versementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcalcul_versementNull()
            Me(Me.tableV_categ_CalculDesVersements.calcul_versementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_choix_mod_indNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_choix_mod_indColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_choix_mod_indNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_choix_mod_indColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_resp_sembNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_resp_sembColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_resp_sembNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_resp_sembColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_taux_uniqueNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_taux_uniqueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_taux_uniqueNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_taux_uniqueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_meme_echelleNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_meme_echelleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_meme_echelleNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_meme_echelleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_progressionNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_progressionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_progressionNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_progressionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_flex_av_sembNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_flex_av_sembColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_flex_av_sembNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_flex_av_sembColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_justificationNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_justificationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_justificationNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_justificationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_nbr_femmeNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_nbr_femmeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_nbr_femmeNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_nbr_femmeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_nbr_hommeNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_nbr_hommeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_nbr_hommeNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_nbr_hommeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_stereotypeNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_stereotypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_stereotypeNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_stereotypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_historiqueNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_historiqueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_historiqueNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_historiqueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_pourcen_effectifNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_pourcen_effectifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_pourcen_effectifNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_pourcen_effectifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_decis_predominNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_decis_predominColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_decis_predominNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_decis_predominColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_just_decis_predominNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_just_decis_predominColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_just_decis_predominNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_just_decis_predominColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_valeur_pontgNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_valeur_pontgColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_valeur_pontgNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_valeur_pontgColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Isgroupe_avantage_idNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.groupe_avantage_idColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setgroupe_avantage_idNull()
            Me(Me.tableV_categ_CalculDesVersements.groupe_avantage_idColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_remun_flexibleNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_remun_flexibleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_remun_flexibleNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_remun_flexibleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_avantage_pecunNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_avantage_pecunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_avantage_pecunNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_avantage_pecunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_ecart_autoriseNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_ecart_autoriseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_ecart_autoriseNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_ecart_autoriseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Iscateg_just_ecart_autoriseNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.categ_just_ecart_autoriseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setcateg_just_ecart_autoriseNull()
            Me(Me.tableV_categ_CalculDesVersements.categ_just_ecart_autoriseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_mode_versementNull() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.sdoss_mode_versementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_mode_versementNull()
            Me(Me.tableV_categ_CalculDesVersements.sdoss_mode_versementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVersement_1Null() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.Versement_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVersement_1Null()
            Me(Me.tableV_categ_CalculDesVersements.Versement_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVersement_2Null() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.Versement_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVersement_2Null()
            Me(Me.tableV_categ_CalculDesVersements.Versement_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVersement_3Null() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.Versement_3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVersement_3Null()
            Me(Me.tableV_categ_CalculDesVersements.Versement_3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVersement_4Null() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.Versement_4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVersement_4Null()
            Me(Me.tableV_categ_CalculDesVersements.Versement_4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVersement_5Null() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.Versement_5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVersement_5Null()
            Me(Me.tableV_categ_CalculDesVersements.Versement_5Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVersementAffiche_1Null() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.VersementAffiche_1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVersementAffiche_1Null()
            Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVersementAffiche_2Null() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.VersementAffiche_2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVersementAffiche_2Null()
            Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVersementAffiche_3Null() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.VersementAffiche_3Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVersementAffiche_3Null()
            Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_3Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVersementAffiche_4Null() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.VersementAffiche_4Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVersementAffiche_4Null()
            Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_4Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsVersementAffiche_5Null() As Boolean
            Return Me.IsNull(Me.tableV_categ_CalculDesVersements.VersementAffiche_5Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetVersementAffiche_5Null()
            Me(Me.tableV_categ_CalculDesVersements.VersementAffiche_5Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class V_categ_CalculDesVersementsRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As V_categ_CalculDesVersementsRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As V_categ_CalculDesVersementsRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As V_categ_CalculDesVersementsRow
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
