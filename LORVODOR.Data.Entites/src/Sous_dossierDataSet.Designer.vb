Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("Sous_dossierDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Public Class Sous_dossierDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableSous_dossier As Sous_dossierDataTable
    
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
            If (Not (ds.Tables("Sous_dossier")) Is Nothing) Then
                MyBase.Tables.Add(New Sous_dossierDataTable(ds.Tables("Sous_dossier")))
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
    Public ReadOnly Property Sous_dossier() As Sous_dossierDataTable
        Get
            Return Me.tableSous_dossier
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
        Dim cln As Sous_dossierDataSet = CType(MyBase.Clone,Sous_dossierDataSet)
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
            If (Not (ds.Tables("Sous_dossier")) Is Nothing) Then
                MyBase.Tables.Add(New Sous_dossierDataTable(ds.Tables("Sous_dossier")))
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
        Me.tableSous_dossier = CType(MyBase.Tables("Sous_dossier"),Sous_dossierDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSous_dossier) Is Nothing) Then
                Me.tableSous_dossier.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "Sous_dossierDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/Sous_dossierDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableSous_dossier = New Sous_dossierDataTable()
        MyBase.Tables.Add(Me.tableSous_dossier)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializeSous_dossier() As Boolean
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
        Dim ds As Sous_dossierDataSet = New Sous_dossierDataSet()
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
    Public Delegate Sub Sous_dossierRowChangeEventHandler(ByVal sender As Object, ByVal e As Sous_dossierRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class Sous_dossierDataTable
        Inherits Global.System.Data.TypedTableBase(Of Sous_dossierRow)
        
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
        
        Private columnSdoss_mode_aff_actif As Global.System.Data.DataColumn
        
        Private columnsdoss_date_premier_versement_exercice As Global.System.Data.DataColumn
        
        Private columnsdoss_date_donnee_fin As Global.System.Data.DataColumn
        
        Private columnsdoss_proces_parti As Global.System.Data.DataColumn
        
        Private columnsdoss_obsv_proces_parti As Global.System.Data.DataColumn
        
        Private columnsdoss_affich_rens_addi As Global.System.Data.DataColumn
        
        Private columnsdoss_obsv_rens_addi As Global.System.Data.DataColumn
        
        Private columnsdoss_infos_proces_parti As Global.System.Data.DataColumn
        
        Private columnsdoss_comite_equite_salariale As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "Sous_dossier"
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
        Public ReadOnly Property Sdoss_mode_aff_actifColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSdoss_mode_aff_actif
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_date_premier_versement_exerciceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_date_premier_versement_exercice
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_date_donnee_finColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_date_donnee_fin
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_proces_partiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_proces_parti
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_obsv_proces_partiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_obsv_proces_parti
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_affich_rens_addiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_affich_rens_addi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_obsv_rens_addiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_obsv_rens_addi
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_infos_proces_partiColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_infos_proces_parti
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property sdoss_comite_equite_salarialeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsdoss_comite_equite_salariale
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As Sous_dossierRow
            Get
                Return CType(Me.Rows(index),Sous_dossierRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Sous_dossierRowChanging As Sous_dossierRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Sous_dossierRowChanged As Sous_dossierRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Sous_dossierRowDeleting As Sous_dossierRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event Sous_dossierRowDeleted As Sous_dossierRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddSous_dossierRow(ByVal row As Sous_dossierRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddSous_dossierRow( _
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
                    ByVal Sdoss_mode_aff_actif As Boolean,  _
                    ByVal sdoss_date_premier_versement_exercice As Date,  _
                    ByVal sdoss_date_donnee_fin As Date,  _
                    ByVal sdoss_proces_parti As Boolean,  _
                    ByVal sdoss_obsv_proces_parti As String,  _
                    ByVal sdoss_affich_rens_addi As Boolean,  _
                    ByVal sdoss_obsv_rens_addi As String,  _
                    ByVal sdoss_infos_proces_parti As String,  _
                    ByVal sdoss_comite_equite_salariale As Boolean) As Sous_dossierRow
            Dim rowSous_dossierRow As Sous_dossierRow = CType(Me.NewRow,Sous_dossierRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, DossierID, sdoss_date_effective, sdoss_type, sdoss_taille_entreprise, sdoss_date_delai_real, sdoss_mode_evaluation, sdoss_methode_estimation, sdoss_date_premier_versement, sdoss_mode_versement, sdoss_date_avis_affich, sdoss_moyens_avis_affich, sdoss_emis_avis_affich, sdoss_date_affich, sdoss_date_nouv_affich, sdoss_repond_affich, sdoss_modif_nouv_affich, sdoss_precis_modif_nouv_affich, sdoss_description_affich_10_49, sdoss_description_affich_prog, sdoss_description_affich_prog_autre, sdoss_maintien_realise_par, sdoss_description_affich_maintien, sdoss_maintien_affich_liste, sdoss_date_donnee, Sdoss_nbr_membre_comite, Sdoss_presence_assoc, Sdoss_modif_étapes, Sdoss_precision_modif_etape, Sdoss_nom_assoc_accredite, Sdoss_mode_aff_actif, sdoss_date_premier_versement_exercice, sdoss_date_donnee_fin, sdoss_proces_parti, sdoss_obsv_proces_parti, sdoss_affich_rens_addi, sdoss_obsv_rens_addi, sdoss_infos_proces_parti, sdoss_comite_equite_salariale}
            rowSous_dossierRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSous_dossierRow)
            Return rowSous_dossierRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindBySous_dossierID(ByVal Sous_dossierID As Integer) As Sous_dossierRow
            Return CType(Me.Rows.Find(New Object() {Sous_dossierID}),Sous_dossierRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As Sous_dossierDataTable = CType(MyBase.Clone,Sous_dossierDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New Sous_dossierDataTable()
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
            Me.columnSdoss_mode_aff_actif = MyBase.Columns("Sdoss_mode_aff_actif")
            Me.columnsdoss_date_premier_versement_exercice = MyBase.Columns("sdoss_date_premier_versement_exercice")
            Me.columnsdoss_date_donnee_fin = MyBase.Columns("sdoss_date_donnee_fin")
            Me.columnsdoss_proces_parti = MyBase.Columns("sdoss_proces_parti")
            Me.columnsdoss_obsv_proces_parti = MyBase.Columns("sdoss_obsv_proces_parti")
            Me.columnsdoss_affich_rens_addi = MyBase.Columns("sdoss_affich_rens_addi")
            Me.columnsdoss_obsv_rens_addi = MyBase.Columns("sdoss_obsv_rens_addi")
            Me.columnsdoss_infos_proces_parti = MyBase.Columns("sdoss_infos_proces_parti")
            Me.columnsdoss_comite_equite_salariale = MyBase.Columns("sdoss_comite_equite_salariale")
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
            Me.columnSdoss_mode_aff_actif = New Global.System.Data.DataColumn("Sdoss_mode_aff_actif", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSdoss_mode_aff_actif)
            Me.columnsdoss_date_premier_versement_exercice = New Global.System.Data.DataColumn("sdoss_date_premier_versement_exercice", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_premier_versement_exercice)
            Me.columnsdoss_date_donnee_fin = New Global.System.Data.DataColumn("sdoss_date_donnee_fin", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_date_donnee_fin)
            Me.columnsdoss_proces_parti = New Global.System.Data.DataColumn("sdoss_proces_parti", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_proces_parti)
            Me.columnsdoss_obsv_proces_parti = New Global.System.Data.DataColumn("sdoss_obsv_proces_parti", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_obsv_proces_parti)
            Me.columnsdoss_affich_rens_addi = New Global.System.Data.DataColumn("sdoss_affich_rens_addi", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_affich_rens_addi)
            Me.columnsdoss_obsv_rens_addi = New Global.System.Data.DataColumn("sdoss_obsv_rens_addi", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_obsv_rens_addi)
            Me.columnsdoss_infos_proces_parti = New Global.System.Data.DataColumn("sdoss_infos_proces_parti", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_infos_proces_parti)
            Me.columnsdoss_comite_equite_salariale = New Global.System.Data.DataColumn("sdoss_comite_equite_salariale", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsdoss_comite_equite_salariale)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSous_dossierID}, true))
            Me.columnSous_dossierID.AutoIncrement = true
            Me.columnSous_dossierID.AutoIncrementSeed = -1
            Me.columnSous_dossierID.AutoIncrementStep = -1
            Me.columnSous_dossierID.AllowDBNull = false
            Me.columnSous_dossierID.Unique = true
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
            Me.columnsdoss_obsv_proces_parti.MaxLength = 2147483647
            Me.columnsdoss_obsv_rens_addi.MaxLength = 2147483647
            Me.columnsdoss_infos_proces_parti.MaxLength = 2147483647
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewSous_dossierRow() As Sous_dossierRow
            Return CType(Me.NewRow,Sous_dossierRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New Sous_dossierRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(Sous_dossierRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.Sous_dossierRowChangedEvent) Is Nothing) Then
                RaiseEvent Sous_dossierRowChanged(Me, New Sous_dossierRowChangeEvent(CType(e.Row,Sous_dossierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.Sous_dossierRowChangingEvent) Is Nothing) Then
                RaiseEvent Sous_dossierRowChanging(Me, New Sous_dossierRowChangeEvent(CType(e.Row,Sous_dossierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.Sous_dossierRowDeletedEvent) Is Nothing) Then
                RaiseEvent Sous_dossierRowDeleted(Me, New Sous_dossierRowChangeEvent(CType(e.Row,Sous_dossierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.Sous_dossierRowDeletingEvent) Is Nothing) Then
                RaiseEvent Sous_dossierRowDeleting(Me, New Sous_dossierRowChangeEvent(CType(e.Row,Sous_dossierRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveSous_dossierRow(ByVal row As Sous_dossierRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As Sous_dossierDataSet = New Sous_dossierDataSet()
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
            attribute2.FixedValue = "Sous_dossierDataTable"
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
    Public Class Sous_dossierRow
        Inherits Global.System.Data.DataRow
        
        Private tableSous_dossier As Sous_dossierDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSous_dossier = CType(Me.Table,Sous_dossierDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sous_dossierID() As Integer
            Get
                Return CType(Me(Me.tableSous_dossier.Sous_dossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSous_dossier.Sous_dossierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DossierID() As Integer
            Get
                Return CType(Me(Me.tableSous_dossier.DossierIDColumn),Integer)
            End Get
            Set
                Me(Me.tableSous_dossier.DossierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_effective() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_date_effectiveColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_effective' dans la table 'Sous_dossier' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_date_effectiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_type() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_typeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_type' dans la table 'Sous_dossier' est DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_typeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_taille_entreprise() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_taille_entrepriseColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_taille_entreprise' dans la table 'Sous_dossier"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_taille_entrepriseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_delai_real() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_date_delai_realColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_delai_real' dans la table 'Sous_dossier' "& _ 
                            "est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_date_delai_realColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_mode_evaluation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_mode_evaluationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_mode_evaluation' dans la table 'Sous_dossier' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_mode_evaluationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_methode_estimation() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_methode_estimationColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_methode_estimation' dans la table 'Sous_dossier"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_methode_estimationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_premier_versement() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_date_premier_versementColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_premier_versement' dans la table 'Sous_dos"& _ 
                            "sier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_date_premier_versementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_mode_versement() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_mode_versementColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_mode_versement' dans la table 'Sous_dossier' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_mode_versementColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_avis_affich() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_date_avis_affichColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_avis_affich' dans la table 'Sous_dossier' "& _ 
                            "est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_date_avis_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_moyens_avis_affich() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_moyens_avis_affichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_moyens_avis_affich' dans la table 'Sous_dossier"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_moyens_avis_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_emis_avis_affich() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_emis_avis_affichColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_emis_avis_affich' dans la table 'Sous_dossier' "& _ 
                            "est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_emis_avis_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_affich() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_date_affichColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_affich' dans la table 'Sous_dossier' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_date_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_nouv_affich() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_date_nouv_affichColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_nouv_affich' dans la table 'Sous_dossier' "& _ 
                            "est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_date_nouv_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_repond_affich() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_repond_affichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_repond_affich' dans la table 'Sous_dossier' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_repond_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_modif_nouv_affich() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_modif_nouv_affichColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_modif_nouv_affich' dans la table 'Sous_dossier'"& _ 
                            " est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_modif_nouv_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_precis_modif_nouv_affich() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_precis_modif_nouv_affichColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_precis_modif_nouv_affich' dans la table 'Sous_d"& _ 
                            "ossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_precis_modif_nouv_affichColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_description_affich_10_49() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_description_affich_10_49Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_description_affich_10_49' dans la table 'Sous_do"& _ 
                            "ssier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_description_affich_10_49Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_description_affich_prog() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_description_affich_progColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_description_affich_prog' dans la table 'Sous_dos"& _ 
                            "sier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_description_affich_progColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_description_affich_prog_autre() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_description_affich_prog_autreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_description_affich_prog_autre' dans la table 'So"& _ 
                            "us_dossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_description_affich_prog_autreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_maintien_realise_par() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_maintien_realise_parColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_maintien_realise_par' dans la table 'Sous_dossier"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_maintien_realise_parColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_description_affich_maintien() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_description_affich_maintienColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_description_affich_maintien' dans la table 'Sous"& _ 
                            "_dossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_description_affich_maintienColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_maintien_affich_liste() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_maintien_affich_listeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_maintien_affich_liste' dans la table 'Sous_dossie"& _ 
                            "r' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_maintien_affich_listeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_donnee() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_date_donneeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_donnee' dans la table 'Sous_dossier' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_date_donneeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_nbr_membre_comite() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.Sdoss_nbr_membre_comiteColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_nbr_membre_comite' dans la table 'Sous_dossier"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.Sdoss_nbr_membre_comiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_presence_assoc() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.Sdoss_presence_assocColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_presence_assoc' dans la table 'Sous_dossier' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.Sdoss_presence_assocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_modif_étapes() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.Sdoss_modif_étapesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_modif_étapes' dans la table 'Sous_dossier' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.Sdoss_modif_étapesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_precision_modif_etape() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.Sdoss_precision_modif_etapeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_precision_modif_etape' dans la table 'Sous_dossi"& _ 
                            "er' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.Sdoss_precision_modif_etapeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_nom_assoc_accredite() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.Sdoss_nom_assoc_accrediteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_nom_assoc_accredite' dans la table 'Sous_dossier"& _ 
                            "' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.Sdoss_nom_assoc_accrediteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sdoss_mode_aff_actif() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.Sdoss_mode_aff_actifColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'Sdoss_mode_aff_actif' dans la table 'Sous_dossier' est"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.Sdoss_mode_aff_actifColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_premier_versement_exercice() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_date_premier_versement_exerciceColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_premier_versement_exercice' dans la table '"& _ 
                            "Sous_dossier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_date_premier_versement_exerciceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_date_donnee_fin() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_date_donnee_finColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_date_donnee_fin' dans la table 'Sous_dossier' es"& _ 
                            "t DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_date_donnee_finColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_proces_parti() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_proces_partiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_proces_parti' dans la table 'Sous_dossier' est DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_proces_partiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_obsv_proces_parti() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_obsv_proces_partiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_obsv_proces_parti' dans la table 'Sous_dossier' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_obsv_proces_partiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_affich_rens_addi() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_affich_rens_addiColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_affich_rens_addi' dans la table 'Sous_dossier' e"& _ 
                            "st DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_affich_rens_addiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_obsv_rens_addi() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_obsv_rens_addiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_obsv_rens_addi' dans la table 'Sous_dossier' est "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_obsv_rens_addiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_infos_proces_parti() As String
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_infos_proces_partiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_infos_proces_parti' dans la table 'Sous_dossier' "& _ 
                            "est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_infos_proces_partiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property sdoss_comite_equite_salariale() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableSous_dossier.sdoss_comite_equite_salarialeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("La valeur pour la colonne 'sdoss_comite_equite_salariale' dans la table 'Sous_doss"& _ 
                            "ier' est DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSous_dossier.sdoss_comite_equite_salarialeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_effectiveNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_date_effectiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_effectiveNull()
            Me(Me.tableSous_dossier.sdoss_date_effectiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_typeNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_typeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_typeNull()
            Me(Me.tableSous_dossier.sdoss_typeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_taille_entrepriseNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_taille_entrepriseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_taille_entrepriseNull()
            Me(Me.tableSous_dossier.sdoss_taille_entrepriseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_delai_realNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_date_delai_realColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_delai_realNull()
            Me(Me.tableSous_dossier.sdoss_date_delai_realColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_mode_evaluationNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_mode_evaluationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_mode_evaluationNull()
            Me(Me.tableSous_dossier.sdoss_mode_evaluationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_methode_estimationNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_methode_estimationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_methode_estimationNull()
            Me(Me.tableSous_dossier.sdoss_methode_estimationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_premier_versementNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_date_premier_versementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_premier_versementNull()
            Me(Me.tableSous_dossier.sdoss_date_premier_versementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_mode_versementNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_mode_versementColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_mode_versementNull()
            Me(Me.tableSous_dossier.sdoss_mode_versementColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_avis_affichNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_date_avis_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_avis_affichNull()
            Me(Me.tableSous_dossier.sdoss_date_avis_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_moyens_avis_affichNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_moyens_avis_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_moyens_avis_affichNull()
            Me(Me.tableSous_dossier.sdoss_moyens_avis_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_emis_avis_affichNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_emis_avis_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_emis_avis_affichNull()
            Me(Me.tableSous_dossier.sdoss_emis_avis_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_affichNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_date_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_affichNull()
            Me(Me.tableSous_dossier.sdoss_date_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_nouv_affichNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_date_nouv_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_nouv_affichNull()
            Me(Me.tableSous_dossier.sdoss_date_nouv_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_repond_affichNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_repond_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_repond_affichNull()
            Me(Me.tableSous_dossier.sdoss_repond_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_modif_nouv_affichNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_modif_nouv_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_modif_nouv_affichNull()
            Me(Me.tableSous_dossier.sdoss_modif_nouv_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_precis_modif_nouv_affichNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_precis_modif_nouv_affichColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_precis_modif_nouv_affichNull()
            Me(Me.tableSous_dossier.sdoss_precis_modif_nouv_affichColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_description_affich_10_49Null() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_description_affich_10_49Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_description_affich_10_49Null()
            Me(Me.tableSous_dossier.sdoss_description_affich_10_49Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_description_affich_progNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_description_affich_progColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_description_affich_progNull()
            Me(Me.tableSous_dossier.sdoss_description_affich_progColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_description_affich_prog_autreNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_description_affich_prog_autreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_description_affich_prog_autreNull()
            Me(Me.tableSous_dossier.sdoss_description_affich_prog_autreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_maintien_realise_parNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_maintien_realise_parColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_maintien_realise_parNull()
            Me(Me.tableSous_dossier.sdoss_maintien_realise_parColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_description_affich_maintienNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_description_affich_maintienColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_description_affich_maintienNull()
            Me(Me.tableSous_dossier.sdoss_description_affich_maintienColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_maintien_affich_listeNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_maintien_affich_listeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_maintien_affich_listeNull()
            Me(Me.tableSous_dossier.sdoss_maintien_affich_listeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_donneeNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_date_donneeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_donneeNull()
            Me(Me.tableSous_dossier.sdoss_date_donneeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_nbr_membre_comiteNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.Sdoss_nbr_membre_comiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_nbr_membre_comiteNull()
            Me(Me.tableSous_dossier.Sdoss_nbr_membre_comiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_presence_assocNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.Sdoss_presence_assocColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_presence_assocNull()
            Me(Me.tableSous_dossier.Sdoss_presence_assocColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_modif_étapesNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.Sdoss_modif_étapesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_modif_étapesNull()
            Me(Me.tableSous_dossier.Sdoss_modif_étapesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_precision_modif_etapeNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.Sdoss_precision_modif_etapeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_precision_modif_etapeNull()
            Me(Me.tableSous_dossier.Sdoss_precision_modif_etapeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_nom_assoc_accrediteNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.Sdoss_nom_assoc_accrediteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_nom_assoc_accrediteNull()
            Me(Me.tableSous_dossier.Sdoss_nom_assoc_accrediteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsSdoss_mode_aff_actifNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.Sdoss_mode_aff_actifColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetSdoss_mode_aff_actifNull()
            Me(Me.tableSous_dossier.Sdoss_mode_aff_actifColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_premier_versement_exerciceNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_date_premier_versement_exerciceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_premier_versement_exerciceNull()
            Me(Me.tableSous_dossier.sdoss_date_premier_versement_exerciceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_date_donnee_finNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_date_donnee_finColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_date_donnee_finNull()
            Me(Me.tableSous_dossier.sdoss_date_donnee_finColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_proces_partiNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_proces_partiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_proces_partiNull()
            Me(Me.tableSous_dossier.sdoss_proces_partiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_obsv_proces_partiNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_obsv_proces_partiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_obsv_proces_partiNull()
            Me(Me.tableSous_dossier.sdoss_obsv_proces_partiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_affich_rens_addiNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_affich_rens_addiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_affich_rens_addiNull()
            Me(Me.tableSous_dossier.sdoss_affich_rens_addiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_obsv_rens_addiNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_obsv_rens_addiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_obsv_rens_addiNull()
            Me(Me.tableSous_dossier.sdoss_obsv_rens_addiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_infos_proces_partiNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_infos_proces_partiColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_infos_proces_partiNull()
            Me(Me.tableSous_dossier.sdoss_infos_proces_partiColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function Issdoss_comite_equite_salarialeNull() As Boolean
            Return Me.IsNull(Me.tableSous_dossier.sdoss_comite_equite_salarialeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub Setsdoss_comite_equite_salarialeNull()
            Me(Me.tableSous_dossier.sdoss_comite_equite_salarialeColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class Sous_dossierRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As Sous_dossierRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As Sous_dossierRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As Sous_dossierRow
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
