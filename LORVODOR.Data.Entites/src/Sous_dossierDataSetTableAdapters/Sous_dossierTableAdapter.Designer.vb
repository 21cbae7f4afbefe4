Option Strict Off
Option Explicit On

Namespace Sous_dossierDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Sous_dossierTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Sous_dossier"
            tableMapping.ColumnMappings.Add("Sous_dossierID", "Sous_dossierID")
            tableMapping.ColumnMappings.Add("DossierID", "DossierID")
            tableMapping.ColumnMappings.Add("sdoss_date_effective", "sdoss_date_effective")
            tableMapping.ColumnMappings.Add("sdoss_type", "sdoss_type")
            tableMapping.ColumnMappings.Add("sdoss_taille_entreprise", "sdoss_taille_entreprise")
            tableMapping.ColumnMappings.Add("sdoss_date_delai_real", "sdoss_date_delai_real")
            tableMapping.ColumnMappings.Add("sdoss_mode_evaluation", "sdoss_mode_evaluation")
            tableMapping.ColumnMappings.Add("sdoss_methode_estimation", "sdoss_methode_estimation")
            tableMapping.ColumnMappings.Add("sdoss_date_premier_versement", "sdoss_date_premier_versement")
            tableMapping.ColumnMappings.Add("sdoss_mode_versement", "sdoss_mode_versement")
            tableMapping.ColumnMappings.Add("sdoss_date_avis_affich", "sdoss_date_avis_affich")
            tableMapping.ColumnMappings.Add("sdoss_moyens_avis_affich", "sdoss_moyens_avis_affich")
            tableMapping.ColumnMappings.Add("sdoss_emis_avis_affich", "sdoss_emis_avis_affich")
            tableMapping.ColumnMappings.Add("sdoss_date_affich", "sdoss_date_affich")
            tableMapping.ColumnMappings.Add("sdoss_date_nouv_affich", "sdoss_date_nouv_affich")
            tableMapping.ColumnMappings.Add("sdoss_repond_affich", "sdoss_repond_affich")
            tableMapping.ColumnMappings.Add("sdoss_modif_nouv_affich", "sdoss_modif_nouv_affich")
            tableMapping.ColumnMappings.Add("sdoss_precis_modif_nouv_affich", "sdoss_precis_modif_nouv_affich")
            tableMapping.ColumnMappings.Add("sdoss_description_affich_10_49", "sdoss_description_affich_10_49")
            tableMapping.ColumnMappings.Add("sdoss_description_affich_prog", "sdoss_description_affich_prog")
            tableMapping.ColumnMappings.Add("sdoss_description_affich_prog_autre", "sdoss_description_affich_prog_autre")
            tableMapping.ColumnMappings.Add("sdoss_maintien_realise_par", "sdoss_maintien_realise_par")
            tableMapping.ColumnMappings.Add("sdoss_description_affich_maintien", "sdoss_description_affich_maintien")
            tableMapping.ColumnMappings.Add("sdoss_maintien_affich_liste", "sdoss_maintien_affich_liste")
            tableMapping.ColumnMappings.Add("sdoss_date_donnee", "sdoss_date_donnee")
            tableMapping.ColumnMappings.Add("Sdoss_nbr_membre_comite", "Sdoss_nbr_membre_comite")
            tableMapping.ColumnMappings.Add("Sdoss_presence_assoc", "Sdoss_presence_assoc")
            tableMapping.ColumnMappings.Add("Sdoss_modif_étapes", "Sdoss_modif_étapes")
            tableMapping.ColumnMappings.Add("Sdoss_precision_modif_etape", "Sdoss_precision_modif_etape")
            tableMapping.ColumnMappings.Add("Sdoss_nom_assoc_accredite", "Sdoss_nom_assoc_accredite")
            tableMapping.ColumnMappings.Add("Sdoss_mode_aff_actif", "Sdoss_mode_aff_actif")
            tableMapping.ColumnMappings.Add("sdoss_date_premier_versement_exercice", "sdoss_date_premier_versement_exercice")
            tableMapping.ColumnMappings.Add("sdoss_date_donnee_fin", "sdoss_date_donnee_fin")
            tableMapping.ColumnMappings.Add("sdoss_proces_parti", "sdoss_proces_parti")
            tableMapping.ColumnMappings.Add("sdoss_obsv_proces_parti", "sdoss_obsv_proces_parti")
            tableMapping.ColumnMappings.Add("sdoss_affich_rens_addi", "sdoss_affich_rens_addi")
            tableMapping.ColumnMappings.Add("sdoss_obsv_rens_addi", "sdoss_obsv_rens_addi")
            tableMapping.ColumnMappings.Add("sdoss_infos_proces_parti", "sdoss_infos_proces_parti")
            tableMapping.ColumnMappings.Add("sdoss_comite_equite_salariale", "sdoss_comite_equite_salariale")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Sous_dossier] WHERE (([Sous_dossierID] = @Original_Sous_dossierID) A"& _ 
                "ND ([DossierID] = @Original_DossierID) AND ((@IsNull_sdoss_date_effective = 1 AN"& _ 
                "D [sdoss_date_effective] IS NULL) OR ([sdoss_date_effective] = @Original_sdoss_d"& _ 
                "ate_effective)) AND ((@IsNull_sdoss_type = 1 AND [sdoss_type] IS NULL) OR ([sdos"& _ 
                "s_type] = @Original_sdoss_type)) AND ((@IsNull_sdoss_taille_entreprise = 1 AND [s"& _ 
                "doss_taille_entreprise] IS NULL) OR ([sdoss_taille_entreprise] = @Original_sdoss_"& _ 
                "taille_entreprise)) AND ((@IsNull_sdoss_date_delai_real = 1 AND [sdoss_date_delai"& _ 
                "_real] IS NULL) OR ([sdoss_date_delai_real] = @Original_sdoss_date_delai_real)) A"& _ 
                "ND ((@IsNull_sdoss_mode_evaluation = 1 AND [sdoss_mode_evaluation] IS NULL) OR (["& _ 
                "sdoss_mode_evaluation] = @Original_sdoss_mode_evaluation)) AND ((@IsNull_sdoss_me"& _ 
                "thode_estimation = 1 AND [sdoss_methode_estimation] IS NULL) OR ([sdoss_methode_e"& _ 
                "stimation] = @Original_sdoss_methode_estimation)) AND ((@IsNull_sdoss_date_premie"& _ 
                "r_versement = 1 AND [sdoss_date_premier_versement] IS NULL) OR ([sdoss_date_premi"& _ 
                "er_versement] = @Original_sdoss_date_premier_versement)) AND ((@IsNull_sdoss_mode"& _ 
                "_versement = 1 AND [sdoss_mode_versement] IS NULL) OR ([sdoss_mode_versement] = @"& _ 
                "Original_sdoss_mode_versement)) AND ((@IsNull_sdoss_date_avis_affich = 1 AND [sdo"& _ 
                "ss_date_avis_affich] IS NULL) OR ([sdoss_date_avis_affich] = @Original_sdoss_date"& _ 
                "_avis_affich)) AND ((@IsNull_sdoss_moyens_avis_affich = 1 AND [sdoss_moyens_avis_"& _ 
                "affich] IS NULL) OR ([sdoss_moyens_avis_affich] = @Original_sdoss_moyens_avis_aff"& _ 
                "ich)) AND ((@IsNull_sdoss_emis_avis_affich = 1 AND [sdoss_emis_avis_affich] IS NU"& _ 
                "LL) OR ([sdoss_emis_avis_affich] = @Original_sdoss_emis_avis_affich)) AND ((@IsNu"& _ 
                "ll_sdoss_date_affich = 1 AND [sdoss_date_affich] IS NULL) OR ([sdoss_date_affich]"& _ 
                " = @Original_sdoss_date_affich)) AND ((@IsNull_sdoss_date_nouv_affich = 1 AND [sd"& _ 
                "oss_date_nouv_affich] IS NULL) OR ([sdoss_date_nouv_affich] = @Original_sdoss_dat"& _ 
                "e_nouv_affich)) AND ((@IsNull_sdoss_modif_nouv_affich = 1 AND [sdoss_modif_nouv_a"& _ 
                "ffich] IS NULL) OR ([sdoss_modif_nouv_affich] = @Original_sdoss_modif_nouv_affich"& _ 
                ")) AND ((@IsNull_sdoss_maintien_realise_par = 1 AND [sdoss_maintien_realise_par] "& _ 
                "IS NULL) OR ([sdoss_maintien_realise_par] = @Original_sdoss_maintien_realise_par)"& _ 
                ") AND ((@IsNull_sdoss_date_donnee = 1 AND [sdoss_date_donnee] IS NULL) OR ([sdoss"& _ 
                "_date_donnee] = @Original_sdoss_date_donnee)) AND ((@IsNull_Sdoss_nbr_membre_comi"& _ 
                "te = 1 AND [Sdoss_nbr_membre_comite] IS NULL) OR ([Sdoss_nbr_membre_comite] = @Or"& _ 
                "iginal_Sdoss_nbr_membre_comite)) AND ((@IsNull_Sdoss_presence_assoc = 1 AND [Sdos"& _ 
                "s_presence_assoc] IS NULL) OR ([Sdoss_presence_assoc] = @Original_Sdoss_presence_"& _ 
                "assoc)) AND ((@IsNull_Sdoss_modif_étapes = 1 AND [Sdoss_modif_étapes] IS NULL) OR"& _ 
                " ([Sdoss_modif_étapes] = @Original_Sdoss_modif_étapes)) AND ((@IsNull_Sdoss_nom_a"& _ 
                "ssoc_accredite = 1 AND [Sdoss_nom_assoc_accredite] IS NULL) OR ([Sdoss_nom_assoc_"& _ 
                "accredite] = @Original_Sdoss_nom_assoc_accredite)) AND ((@IsNull_Sdoss_mode_aff_a"& _ 
                "ctif = 1 AND [Sdoss_mode_aff_actif] IS NULL) OR ([Sdoss_mode_aff_actif] = @Origin"& _ 
                "al_Sdoss_mode_aff_actif)) AND ((@IsNull_sdoss_date_premier_versement_exercice = 1"& _ 
                " AND [sdoss_date_premier_versement_exercice] IS NULL) OR ([sdoss_date_premier_ver"& _ 
                "sement_exercice] = @Original_sdoss_date_premier_versement_exercice)) AND ((@IsNul"& _ 
                "l_sdoss_date_donnee_fin = 1 AND [sdoss_date_donnee_fin] IS NULL) OR ([sdoss_date_"& _ 
                "donnee_fin] = @Original_sdoss_date_donnee_fin)) AND ((@IsNull_sdoss_proces_parti "& _ 
                "= 1 AND [sdoss_proces_parti] IS NULL) OR ([sdoss_proces_parti] = @Original_sdoss_"& _ 
                "proces_parti)) AND ((@IsNull_sdoss_affich_rens_addi = 1 AND [sdoss_affich_rens_ad"& _ 
                "di] IS NULL) OR ([sdoss_affich_rens_addi] = @Original_sdoss_affich_rens_addi)) AN"& _ 
                "D ((@IsNull_sdoss_comite_equite_salariale = 1 AND [sdoss_comite_equite_salariale]"& _ 
                " IS NULL) OR ([sdoss_comite_equite_salariale] = @Original_sdoss_comite_equite_sal"& _ 
                "ariale)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sous_dossierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_dossierID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DossierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DossierID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_effective", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_effective", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_effective", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_effective", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_type", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_type", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_type", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_taille_entreprise", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_taille_entreprise", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_taille_entreprise", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_taille_entreprise", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_delai_real", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_delai_real", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_delai_real", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_delai_real", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_mode_evaluation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_evaluation", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_mode_evaluation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_evaluation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_methode_estimation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_methode_estimation", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_methode_estimation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_methode_estimation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_premier_versement", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_premier_versement", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_mode_versement", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_versement", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_mode_versement", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_versement", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_avis_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_avis_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_avis_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_avis_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_moyens_avis_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_moyens_avis_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_moyens_avis_affich", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_moyens_avis_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_emis_avis_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_emis_avis_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_emis_avis_affich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_emis_avis_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_nouv_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_nouv_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_nouv_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_nouv_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_modif_nouv_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_modif_nouv_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_modif_nouv_affich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_modif_nouv_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_maintien_realise_par", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_maintien_realise_par", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_maintien_realise_par", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_maintien_realise_par", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_donnee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_donnee", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sdoss_nbr_membre_comite", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nbr_membre_comite", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sdoss_nbr_membre_comite", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nbr_membre_comite", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sdoss_presence_assoc", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_presence_assoc", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sdoss_presence_assoc", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_presence_assoc", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sdoss_modif_étapes", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_modif_étapes", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sdoss_modif_étapes", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_modif_étapes", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sdoss_nom_assoc_accredite", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nom_assoc_accredite", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sdoss_nom_assoc_accredite", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nom_assoc_accredite", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sdoss_mode_aff_actif", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_mode_aff_actif", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sdoss_mode_aff_actif", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_mode_aff_actif", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_premier_versement_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement_exercice", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_premier_versement_exercice", Global.System.Data.SqlDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement_exercice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_donnee_fin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee_fin", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_donnee_fin", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee_fin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_proces_parti", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_proces_parti", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_proces_parti", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_proces_parti", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_affich_rens_addi", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_affich_rens_addi", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_affich_rens_addi", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_affich_rens_addi", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_comite_equite_salariale", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_comite_equite_salariale", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_comite_equite_salariale", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_comite_equite_salariale", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      INSERT INTO [Sous_dossier] ([DossierID], [sdoss_date_effecti"& _ 
                "ve], [sdoss_type], [sdoss_taille_entreprise], [sdoss_date_delai_real], [sdoss_mo"& _ 
                "de_evaluation], [sdoss_methode_estimation], [sdoss_date_premier_versement], [sdo"& _ 
                "ss_mode_versement], [sdoss_date_avis_affich], [sdoss_moyens_avis_affich], [sdoss_"& _ 
                "emis_avis_affich], [sdoss_date_affich], [sdoss_date_nouv_affich], [sdoss_repond_a"& _ 
                "ffich], [sdoss_modif_nouv_affich], [sdoss_precis_modif_nouv_affich], [sdoss_descr"& _ 
                "iption_affich_10_49], [sdoss_description_affich_prog], [sdoss_description_affich_"& _ 
                "prog_autre], [sdoss_maintien_realise_par], [sdoss_description_affich_maintien], ["& _ 
                "sdoss_maintien_affich_liste], [sdoss_date_donnee], [Sdoss_nbr_membre_comite], [Sd"& _ 
                "oss_presence_assoc], [Sdoss_modif_étapes], [Sdoss_precision_modif_etape], [Sdoss_"& _ 
                "nom_assoc_accredite], [Sdoss_mode_aff_actif], [sdoss_date_premier_versement_exerc"& _ 
                "ice], [sdoss_date_donnee_fin], [sdoss_proces_parti], [sdoss_obsv_proces_parti], ["& _ 
                "sdoss_affich_rens_addi], [sdoss_obsv_rens_addi], [sdoss_infos_proces_parti], [sdo"& _ 
                "ss_comite_equite_salariale]) VALUES (@DossierID, @sdoss_date_effective, @sdoss_ty"& _ 
                "pe, @sdoss_taille_entreprise, @sdoss_date_delai_real, @sdoss_mode_evaluation, @sd"& _ 
                "oss_methode_estimation, @sdoss_date_premier_versement, @sdoss_mode_versement, @sd"& _ 
                "oss_date_avis_affich, @sdoss_moyens_avis_affich, @sdoss_emis_avis_affich, @sdoss_"& _ 
                "date_affich, @sdoss_date_nouv_affich, @sdoss_repond_affich, @sdoss_modif_nouv_aff"& _ 
                "ich, @sdoss_precis_modif_nouv_affich, @sdoss_description_affich_10_49, @sdoss_des"& _ 
                "cription_affich_prog, @sdoss_description_affich_prog_autre, @sdoss_maintien_reali"& _ 
                "se_par, @sdoss_description_affich_maintien, @sdoss_maintien_affich_liste, @sdoss_"& _ 
                "date_donnee, @Sdoss_nbr_membre_comite, @Sdoss_presence_assoc, @Sdoss_modif_étapes"& _ 
                ", @Sdoss_precision_modif_etape, @Sdoss_nom_assoc_accredite, @Sdoss_mode_aff_actif"& _ 
                ", @sdoss_date_premier_versement_exercice, @sdoss_date_donnee_fin, @sdoss_proces_p"& _ 
                "arti, @sdoss_obsv_proces_parti, @sdoss_affich_rens_addi, @sdoss_obsv_rens_addi, @"& _ 
                "sdoss_infos_proces_parti, @sdoss_comite_equite_salariale);" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      SELECT Sous_dossierID, DossierID"& _ 
                ", sdoss_date_effective, sdoss_type, sdoss_taille_entreprise, sdoss_date_delai_rea"& _ 
                "l, sdoss_mode_evaluation, sdoss_methode_estimation, sdoss_date_premier_versement,"& _ 
                " sdoss_mode_versement, sdoss_date_avis_affich, sdoss_moyens_avis_affich, sdoss_em"& _ 
                "is_avis_affich, sdoss_date_affich, sdoss_date_nouv_affich, sdoss_repond_affich, s"& _ 
                "doss_modif_nouv_affich, sdoss_precis_modif_nouv_affich, sdoss_description_affich_"& _ 
                "10_49, sdoss_description_affich_prog, sdoss_description_affich_prog_autre, sdoss_"& _ 
                "maintien_realise_par, sdoss_description_affich_maintien, sdoss_maintien_affich_li"& _ 
                "ste, sdoss_date_donnee, Sdoss_nbr_membre_comite, Sdoss_presence_assoc, Sdoss_modi"& _ 
                "f_étapes, Sdoss_precision_modif_etape, Sdoss_nom_assoc_accredite, Sdoss_mode_aff_"& _ 
                "actif, sdoss_date_premier_versement_exercice, sdoss_date_donnee_fin, sdoss_proces"& _ 
                "_parti, sdoss_obsv_proces_parti, sdoss_affich_rens_addi, sdoss_obsv_rens_addi, sd"& _ 
                "oss_infos_proces_parti, sdoss_comite_equite_salariale FROM Sous_dossier WHERE (Sou"& _ 
                "s_dossierID = SCOPE_IDENTITY())" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DossierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DossierID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_effective", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_effective", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_type", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_type", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_taille_entreprise", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_taille_entreprise", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_delai_real", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_delai_real", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_mode_evaluation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_evaluation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_methode_estimation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_methode_estimation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_premier_versement", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_mode_versement", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_versement", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_avis_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_avis_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_moyens_avis_affich", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_moyens_avis_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_emis_avis_affich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_emis_avis_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_nouv_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_nouv_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_repond_affich", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_repond_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_modif_nouv_affich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_modif_nouv_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_precis_modif_nouv_affich", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_precis_modif_nouv_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_description_affich_10_49", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_description_affich_10_49", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_description_affich_prog", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_description_affich_prog", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_description_affich_prog_autre", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_description_affich_prog_autre", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_maintien_realise_par", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_maintien_realise_par", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_description_affich_maintien", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_description_affich_maintien", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_maintien_affich_liste", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_maintien_affich_liste", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_donnee", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_nbr_membre_comite", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nbr_membre_comite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_presence_assoc", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_presence_assoc", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_modif_étapes", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_modif_étapes", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_precision_modif_etape", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_precision_modif_etape", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_nom_assoc_accredite", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nom_assoc_accredite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_mode_aff_actif", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_mode_aff_actif", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_premier_versement_exercice", Global.System.Data.SqlDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement_exercice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_donnee_fin", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee_fin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_proces_parti", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_proces_parti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_obsv_proces_parti", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_obsv_proces_parti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_affich_rens_addi", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_affich_rens_addi", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_comite_equite_salariale", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_comite_equite_salariale", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_obsv_rens_addi", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_obsv_rens_addi", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_infos_proces_parti", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_infos_proces_parti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      UPDATE [Sous_dossier] SET [DossierID] = @DossierID, [sdo"& _ 
                "ss_date_effective] = @sdoss_date_effective, [sdoss_type] = @sdoss_type, [sdoss_t"& _ 
                "aille_entreprise] = @sdoss_taille_entreprise, [sdoss_date_delai_real] = @sdoss_d"& _ 
                "ate_delai_real, [sdoss_mode_evaluation] = @sdoss_mode_evaluation, [sdoss_methode"& _ 
                "_estimation] = @sdoss_methode_estimation, [sdoss_date_premier_versement] = @sdoss"& _ 
                "_date_premier_versement, [sdoss_mode_versement] = @sdoss_mode_versement, [sdoss_d"& _ 
                "ate_avis_affich] = @sdoss_date_avis_affich, [sdoss_moyens_avis_affich] = @sdoss_m"& _ 
                "oyens_avis_affich, [sdoss_emis_avis_affich] = @sdoss_emis_avis_affich, [sdoss_dat"& _ 
                "e_affich] = @sdoss_date_affich, [sdoss_date_nouv_affich] = @sdoss_date_nouv_affic"& _ 
                "h, [sdoss_repond_affich] = @sdoss_repond_affich, [sdoss_modif_nouv_affich] = @sdos"& _ 
                "s_modif_nouv_affich, [sdoss_precis_modif_nouv_affich] = @sdoss_precis_modif_nouv_a"& _ 
                "ffich, [sdoss_description_affich_10_49] = @sdoss_description_affich_10_49, [sdoss"& _ 
                "_description_affich_prog] = @sdoss_description_affich_prog, [sdoss_description_af"& _ 
                "fich_prog_autre] = @sdoss_description_affich_prog_autre, [sdoss_maintien_realise_"& _ 
                "par] = @sdoss_maintien_realise_par, [sdoss_description_affich_maintien] = @sdoss_"& _ 
                "description_affich_maintien, [sdoss_maintien_affich_liste] = @sdoss_maintien_affi"& _ 
                "ch_liste, [sdoss_date_donnee] = @sdoss_date_donnee, [Sdoss_nbr_membre_comite] = @S"& _ 
                "doss_nbr_membre_comite, [Sdoss_presence_assoc] = @Sdoss_presence_assoc, [Sdoss_mo"& _ 
                "dif_étapes] = @Sdoss_modif_étapes, [Sdoss_precision_modif_etape] = @Sdoss_precisi"& _ 
                "on_modif_etape, [Sdoss_nom_assoc_accredite] = @Sdoss_nom_assoc_accredite, [Sdoss_"& _ 
                "mode_aff_actif] = @Sdoss_mode_aff_actif, [sdoss_date_premier_versement_exercice] "& _ 
                "= @sdoss_date_premier_versement_exercice, [sdoss_date_donnee_fin] = @sdoss_date_d"& _ 
                "onnee_fin, [sdoss_proces_parti] = @sdoss_proces_parti, [sdoss_obsv_proces_parti] "& _ 
                "= @sdoss_obsv_proces_parti, [sdoss_affich_rens_addi] = @sdoss_affich_rens_addi, ["& _ 
                "sdoss_obsv_rens_addi] = @sdoss_obsv_rens_addi, [sdoss_infos_proces_parti] = @sdoss_infos_proces_parti, [sdoss"& _ 
                "_comite_equite_salariale] = @sdoss_comite_equite_salariale WHERE (([Sous_dossierID] = @Original_Sous_dossierID) AND ([DossierID] = @Or"& _ 
                "iginal_DossierID) AND ((@IsNull_sdoss_date_effective = 1 AND [sdoss_date_effectiv"& _ 
                "e] IS NULL) OR ([sdoss_date_effective] = @Original_sdoss_date_effective)) AND (("& _ 
                "@IsNull_sdoss_type = 1 AND [sdoss_type] IS NULL) OR ([sdoss_type] = @Original_sd"& _ 
                "oss_type)) AND ((@IsNull_sdoss_taille_entreprise = 1 AND [sdoss_taille_entreprise"& _ 
                "] IS NULL) OR ([sdoss_taille_entreprise] = @Original_sdoss_taille_entreprise)) AN"& _ 
                "D ((@IsNull_sdoss_date_delai_real = 1 AND [sdoss_date_delai_real] IS NULL) OR (["& _ 
                "sdoss_date_delai_real] = @Original_sdoss_date_delai_real)) AND ((@IsNull_sdoss_mo"& _ 
                "de_evaluation = 1 AND [sdoss_mode_evaluation] IS NULL) OR ([sdoss_mode_evaluation"& _ 
                "] = @Original_sdoss_mode_evaluation)) AND ((@IsNull_sdoss_methode_estimation = 1 "& _ 
                "AND [sdoss_methode_estimation] IS NULL) OR ([sdoss_methode_estimation] = @Origina"& _ 
                "l_sdoss_methode_estimation)) AND ((@IsNull_sdoss_date_premier_versement = 1 AND ["& _ 
                "sdoss_date_premier_versement] IS NULL) OR ([sdoss_date_premier_versement] = @Orig"& _ 
                "inal_sdoss_date_premier_versement)) AND ((@IsNull_sdoss_mode_versement = 1 AND [s"& _ 
                "doss_mode_versement] IS NULL) OR ([sdoss_mode_versement] = @Original_sdoss_mode_v"& _ 
                "ersement)) AND ((@IsNull_sdoss_date_avis_affich = 1 AND [sdoss_date_avis_affich] "& _ 
                "IS NULL) OR ([sdoss_date_avis_affich] = @Original_sdoss_date_avis_affich)) AND ("& _ 
                "(@IsNull_sdoss_moyens_avis_affich = 1 AND [sdoss_moyens_avis_affich] IS NULL) OR "& _ 
                "([sdoss_moyens_avis_affich] = @Original_sdoss_moyens_avis_affich)) AND ((@IsNull"& _ 
                "_sdoss_emis_avis_affich = 1 AND [sdoss_emis_avis_affich] IS NULL) OR ([sdoss_emis"& _ 
                "_avis_affich] = @Original_sdoss_emis_avis_affich)) AND ((@IsNull_sdoss_date_affic"& _ 
                "h = 1 AND [sdoss_date_affich] IS NULL) OR ([sdoss_date_affich] = @Original_sdoss_"& _ 
                "date_affich)) AND ((@IsNull_sdoss_date_nouv_affich = 1 AND [sdoss_date_nouv_affic"& _ 
                "h] IS NULL) OR ([sdoss_date_nouv_affich] = @Original_sdoss_date_nouv_affich)) AND"& _ 
                " ((@IsNull_sdoss_modif_nouv_affich = 1 AND [sdoss_modif_nouv_affich] IS NULL) OR "& _ 
                "([sdoss_modif_nouv_affich] = @Original_sdoss_modif_nouv_affich)) AND ((@IsNull_sd"& _ 
                "oss_maintien_realise_par = 1 AND [sdoss_maintien_realise_par] IS NULL) OR ([sdoss"& _ 
                "_maintien_realise_par] = @Original_sdoss_maintien_realise_par)) AND ((@IsNull_sdo"& _ 
                "ss_date_donnee = 1 AND [sdoss_date_donnee] IS NULL) OR ([sdoss_date_donnee] = @Or"& _ 
                "iginal_sdoss_date_donnee)) AND ((@IsNull_Sdoss_nbr_membre_comite = 1 AND [Sdoss_n"& _ 
                "br_membre_comite] IS NULL) OR ([Sdoss_nbr_membre_comite] = @Original_Sdoss_nbr_me"& _ 
                "mbre_comite)) AND ((@IsNull_Sdoss_presence_assoc = 1 AND [Sdoss_presence_assoc] I"& _ 
                "S NULL) OR ([Sdoss_presence_assoc] = @Original_Sdoss_presence_assoc)) AND ((@IsNu"& _ 
                "ll_Sdoss_modif_étapes = 1 AND [Sdoss_modif_étapes] IS NULL) OR ([Sdoss_modif_étap"& _ 
                "es] = @Original_Sdoss_modif_étapes)) AND ((@IsNull_Sdoss_nom_assoc_accredite = 1 "& _ 
                "AND [Sdoss_nom_assoc_accredite] IS NULL) OR ([Sdoss_nom_assoc_accredite] = @Origi"& _ 
                "nal_Sdoss_nom_assoc_accredite)) AND ((@IsNull_Sdoss_mode_aff_actif = 1 AND [Sdoss_"& _ 
                "mode_aff_actif] IS NULL) OR ([Sdoss_mode_aff_actif] = @Original_Sdoss_mode_aff_ac"& _ 
                "tif)) AND ((@IsNull_sdoss_date_premier_versement_exercice = 1 AND [sdoss_date_pre"& _ 
                "mier_versement_exercice] IS NULL) OR ([sdoss_date_premier_versement_exercice] = @"& _ 
                "Original_sdoss_date_premier_versement_exercice)) AND ((@IsNull_sdoss_date_donnee_"& _ 
                "fin = 1 AND [sdoss_date_donnee_fin] IS NULL) OR ([sdoss_date_donnee_fin] = @Origi"& _ 
                "nal_sdoss_date_donnee_fin)) AND ((@IsNull_sdoss_proces_parti = 1 AND [sdoss_proce"& _ 
                "s_parti] IS NULL) OR ([sdoss_proces_parti] = @Original_sdoss_proces_parti)) AND ("& _ 
                "(@IsNull_sdoss_affich_rens_addi = 1 AND [sdoss_affich_rens_addi] IS NULL) OR ([sd"& _ 
                "oss_affich_rens_addi] = @Original_sdoss_affich_rens_addi)) AND ((@IsNull_sdoss_co"& _ 
                "mite_equite_salariale = 1 AND [sdoss_comite_equite_salariale] IS NULL) OR ([sdoss"& _ 
                "_comite_equite_salariale] = @Original_sdoss_comite_equite_salariale)));" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      S"& _ 
                "ELECT Sous_dossierID, DossierID, sdoss_date_effective, sdoss_type, sdoss_taille_e"& _ 
                "ntreprise, sdoss_date_delai_real, sdoss_mode_evaluation, sdoss_methode_estimation"& _ 
                ", sdoss_date_premier_versement, sdoss_mode_versement, sdoss_date_avis_affich, sdo"& _ 
                "ss_moyens_avis_affich, sdoss_emis_avis_affich, sdoss_date_affich, sdoss_date_nouv"& _ 
                "_affich, sdoss_repond_affich, sdoss_modif_nouv_affich, sdoss_precis_modif_nouv_af"& _ 
                "fich, sdoss_description_affich_10_49, sdoss_description_affich_prog, sdoss_descri"& _ 
                "ption_affich_prog_autre, sdoss_maintien_realise_par, sdoss_description_affich_ma"& _ 
                "intien, sdoss_maintien_affich_liste, sdoss_date_donnee, Sdoss_nbr_membre_comite, "& _ 
                "Sdoss_presence_assoc, Sdoss_modif_étapes, Sdoss_precision_modif_etape, Sdoss_nom_"& _ 
                "assoc_accredite, Sdoss_mode_aff_actif, sdoss_date_premier_versement_exercice, sdo"& _ 
                "ss_date_donnee_fin, sdoss_proces_parti, sdoss_obsv_proces_parti, sdoss_affich_ren"& _ 
                "s_addi, sdoss_obsv_rens_addi, sdoss_infos_proces_parti, sdoss_comite_equite_salar"& _ 
                "iale FROM Sous_dossier WHERE (Sous_dossierID = @Sous_dossierID)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DossierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DossierID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_effective", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_effective", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_type", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_type", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_taille_entreprise", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_taille_entreprise", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_delai_real", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_delai_real", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_mode_evaluation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_evaluation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_methode_estimation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_methode_estimation", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_premier_versement", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_mode_versement", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_versement", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_avis_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_avis_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_moyens_avis_affich", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_moyens_avis_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_emis_avis_affich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_emis_avis_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_nouv_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_nouv_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_repond_affich", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_repond_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_modif_nouv_affich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_modif_nouv_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_precis_modif_nouv_affich", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_precis_modif_nouv_affich", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_description_affich_10_49", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_description_affich_10_49", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_description_affich_prog", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_description_affich_prog", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_description_affich_prog_autre", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_description_affich_prog_autre", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_maintien_realise_par", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_maintien_realise_par", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_description_affich_maintien", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_description_affich_maintien", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_maintien_affich_liste", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_maintien_affich_liste", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_donnee", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_nbr_membre_comite", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nbr_membre_comite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_presence_assoc", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_presence_assoc", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_modif_étapes", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_modif_étapes", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_precision_modif_etape", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_precision_modif_etape", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_nom_assoc_accredite", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nom_assoc_accredite", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sdoss_mode_aff_actif", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_mode_aff_actif", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_premier_versement_exercice", Global.System.Data.SqlDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement_exercice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_date_donnee_fin", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee_fin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_proces_parti", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_proces_parti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_obsv_proces_parti", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_obsv_proces_parti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_affich_rens_addi", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_affich_rens_addi", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_comite_equite_salariale", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_comite_equite_salariale", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_obsv_rens_addi", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_obsv_rens_addi", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@sdoss_infos_proces_parti", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_infos_proces_parti", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sous_dossierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_dossierID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_DossierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "DossierID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_effective", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_effective", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_effective", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_effective", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_type", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_type", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_type", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_type", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_taille_entreprise", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_taille_entreprise", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_taille_entreprise", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_taille_entreprise", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_delai_real", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_delai_real", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_delai_real", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_delai_real", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_mode_evaluation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_evaluation", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_mode_evaluation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_evaluation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_methode_estimation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_methode_estimation", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_methode_estimation", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_methode_estimation", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_premier_versement", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_premier_versement", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_mode_versement", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_versement", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_mode_versement", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_mode_versement", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_avis_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_avis_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_avis_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_avis_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_moyens_avis_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_moyens_avis_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_moyens_avis_affich", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_moyens_avis_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_emis_avis_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_emis_avis_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_emis_avis_affich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_emis_avis_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_nouv_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_nouv_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_nouv_affich", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_nouv_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_modif_nouv_affich", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_modif_nouv_affich", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_modif_nouv_affich", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_modif_nouv_affich", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_maintien_realise_par", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_maintien_realise_par", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_maintien_realise_par", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_maintien_realise_par", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_donnee", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_donnee", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sdoss_nbr_membre_comite", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nbr_membre_comite", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sdoss_nbr_membre_comite", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nbr_membre_comite", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sdoss_presence_assoc", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_presence_assoc", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sdoss_presence_assoc", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_presence_assoc", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sdoss_modif_étapes", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_modif_étapes", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sdoss_modif_étapes", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_modif_étapes", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sdoss_nom_assoc_accredite", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nom_assoc_accredite", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sdoss_nom_assoc_accredite", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_nom_assoc_accredite", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_Sdoss_mode_aff_actif", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_mode_aff_actif", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sdoss_mode_aff_actif", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sdoss_mode_aff_actif", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_premier_versement_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement_exercice", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_premier_versement_exercice", Global.System.Data.SqlDbType.[Date], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_premier_versement_exercice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_date_donnee_fin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee_fin", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_date_donnee_fin", Global.System.Data.SqlDbType.DateTime, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_date_donnee_fin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_proces_parti", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_proces_parti", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_proces_parti", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_proces_parti", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_affich_rens_addi", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_affich_rens_addi", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_affich_rens_addi", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_affich_rens_addi", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_sdoss_comite_equite_salariale", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_comite_equite_salariale", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_sdoss_comite_equite_salariale", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "sdoss_comite_equite_salariale", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sous_dossierID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_dossierID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default.Entreprise1Group1ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      SELECT        Sous_dossierID, DossierID, sdoss_date_eff"& _ 
                "ective, sdoss_type, sdoss_taille_entreprise, sdoss_date_delai_real, sdoss_mode_ev"& _ 
                "aluation, sdoss_methode_estimation, sdoss_date_premier_versement," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                     "& _ 
                " sdoss_mode_versement, sdoss_date_avis_affich, sdoss_moyens_avis_affich, sdoss_em"& _ 
                "is_avis_affich, sdoss_date_affich, sdoss_date_nouv_affich, sdoss_repond_affich, s"& _ 
                "doss_modif_nouv_affich," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      sdoss_precis_modif_nouv_affich, "& _ 
                "sdoss_description_affich_10_49, sdoss_description_affich_prog, sdoss_description_"& _ 
                "affich_prog_autre, sdoss_maintien_realise_par, sdoss_description_affich_maintien,"& _ 
                "" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      sdoss_maintien_affich_liste, sdoss_date_donnee, "& _ 
                "Sdoss_nbr_membre_comite, Sdoss_presence_assoc, Sdoss_modif_étapes, Sdoss_precision"& _ 
                "_modif_etape, Sdoss_nom_assoc_accredite," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                      Sdoss_mode_aff_actif, "& _ 
                "sdoss_date_premier_versement_exercice, sdoss_date_donnee_fin, sdoss_proces_parti,"& _ 
                " sdoss_obsv_proces_parti, sdoss_affich_rens_addi, sdoss_obsv_rens_addi," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         "& _ 
                "             sdoss_infos_proces_parti, sdoss_comite_equite_salariale" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "         "& _ 
                "             FROM            Sous_dossier" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                    "
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Sous_dossierDataSet.Sous_dossierDataTable) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData() As Sous_dossierDataSet.Sous_dossierDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As Sous_dossierDataSet.Sous_dossierDataTable = New Sous_dossierDataSet.Sous_dossierDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As Sous_dossierDataSet.Sous_dossierDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As Sous_dossierDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Sous_dossier")
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRow As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(New Global.System.Data.DataRow() {dataRow})
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataRows() As Global.System.Data.DataRow) As Integer
            Return Me.Adapter.Update(dataRows)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Delete, true)>  _
        Public Overloads Overridable Function Delete(ByVal Original_Sous_dossierID As Integer, ByVal Original_DossierID As Integer, ByVal Original_sdoss_date_effective As Global.System.Nullable(Of Date), ByVal Original_sdoss_type As String, ByVal Original_sdoss_taille_entreprise As Global.System.Nullable(Of Integer), ByVal Original_sdoss_date_delai_real As Global.System.Nullable(Of Date), ByVal Original_sdoss_mode_evaluation As Global.System.Nullable(Of Integer), ByVal Original_sdoss_methode_estimation As Global.System.Nullable(Of Integer), ByVal Original_sdoss_date_premier_versement As Global.System.Nullable(Of Date), ByVal Original_sdoss_mode_versement As String, ByVal Original_sdoss_date_avis_affich As Global.System.Nullable(Of Date), ByVal Original_sdoss_moyens_avis_affich As String, ByVal Original_sdoss_emis_avis_affich As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_date_affich As Global.System.Nullable(Of Date), ByVal Original_sdoss_date_nouv_affich As Global.System.Nullable(Of Date), ByVal Original_sdoss_modif_nouv_affich As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_maintien_realise_par As Global.System.Nullable(Of Integer), ByVal Original_sdoss_date_donnee As Global.System.Nullable(Of Date), ByVal Original_Sdoss_nbr_membre_comite As Global.System.Nullable(Of Integer), ByVal Original_Sdoss_presence_assoc As Global.System.Nullable(Of Boolean), ByVal Original_Sdoss_modif_étapes As Global.System.Nullable(Of Boolean), ByVal Original_Sdoss_nom_assoc_accredite As String, ByVal Original_Sdoss_mode_aff_actif As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_date_premier_versement_exercice As Global.System.Nullable(Of Date), ByVal Original_sdoss_date_donnee_fin As Global.System.Nullable(Of Date), ByVal Original_sdoss_proces_parti As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_affich_rens_addi As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_comite_equite_salariale As Global.System.Nullable(Of Boolean)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_Sous_dossierID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_DossierID,Integer)
            If (Original_sdoss_date_effective.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_sdoss_date_effective.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_type Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_sdoss_type,String)
            End If
            If (Original_sdoss_taille_entreprise.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_sdoss_taille_entreprise.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_delai_real.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_sdoss_date_delai_real.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_mode_evaluation.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_sdoss_mode_evaluation.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_methode_estimation.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_sdoss_methode_estimation.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_premier_versement.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_sdoss_date_premier_versement.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_mode_versement Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_sdoss_mode_versement,String)
            End If
            If (Original_sdoss_date_avis_affich.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_sdoss_date_avis_affich.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_moyens_avis_affich Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_sdoss_moyens_avis_affich,String)
            End If
            If (Original_sdoss_emis_avis_affich.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_sdoss_emis_avis_affich.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_affich.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_sdoss_date_affich.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_nouv_affich.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_sdoss_date_nouv_affich.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_modif_nouv_affich.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_sdoss_modif_nouv_affich.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_maintien_realise_par.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_sdoss_maintien_realise_par.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_donnee.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_sdoss_date_donnee.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Original_Sdoss_nbr_membre_comite.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_Sdoss_nbr_membre_comite.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (Original_Sdoss_presence_assoc.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_Sdoss_presence_assoc.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (Original_Sdoss_modif_étapes.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_Sdoss_modif_étapes.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Original_Sdoss_nom_assoc_accredite Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(41).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(Original_Sdoss_nom_assoc_accredite,String)
            End If
            If (Original_Sdoss_mode_aff_actif.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(Original_Sdoss_mode_aff_actif.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_premier_versement_exercice.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(Original_sdoss_date_premier_versement_exercice.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_donnee_fin.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(Original_sdoss_date_donnee_fin.Value,Date)
            Else
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_proces_parti.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(Original_sdoss_proces_parti.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_affich_rens_addi.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(Original_sdoss_affich_rens_addi.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_comite_equite_salariale.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(Original_sdoss_comite_equite_salariale.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.DeleteCommand.Connection.State
            If ((Me.Adapter.DeleteCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.DeleteCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.DeleteCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.DeleteCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Insert, true)>  _
        Public Overloads Overridable Function Insert(ByVal DossierID As Integer, ByVal sdoss_date_effective As Global.System.Nullable(Of Date), ByVal sdoss_type As String, ByVal sdoss_taille_entreprise As Global.System.Nullable(Of Integer), ByVal sdoss_date_delai_real As Global.System.Nullable(Of Date), ByVal sdoss_mode_evaluation As Global.System.Nullable(Of Integer), ByVal sdoss_methode_estimation As Global.System.Nullable(Of Integer), ByVal sdoss_date_premier_versement As Global.System.Nullable(Of Date), ByVal sdoss_mode_versement As String, ByVal sdoss_date_avis_affich As Global.System.Nullable(Of Date), ByVal sdoss_moyens_avis_affich As String, ByVal sdoss_emis_avis_affich As Global.System.Nullable(Of Boolean), ByVal sdoss_date_affich As Global.System.Nullable(Of Date), ByVal sdoss_date_nouv_affich As Global.System.Nullable(Of Date), ByVal sdoss_repond_affich As String, ByVal sdoss_modif_nouv_affich As Global.System.Nullable(Of Boolean), ByVal sdoss_precis_modif_nouv_affich As String, ByVal sdoss_description_affich_10_49 As String, ByVal sdoss_description_affich_prog As String, ByVal sdoss_description_affich_prog_autre As String, ByVal sdoss_maintien_realise_par As Global.System.Nullable(Of Integer), ByVal sdoss_description_affich_maintien As String, ByVal sdoss_maintien_affich_liste As String, ByVal sdoss_date_donnee As Global.System.Nullable(Of Date), ByVal Sdoss_nbr_membre_comite As Global.System.Nullable(Of Integer), ByVal Sdoss_presence_assoc As Global.System.Nullable(Of Boolean), ByVal Sdoss_modif_étapes As Global.System.Nullable(Of Boolean), ByVal Sdoss_precision_modif_etape As String, ByVal Sdoss_nom_assoc_accredite As String, ByVal Sdoss_mode_aff_actif As Global.System.Nullable(Of Boolean), ByVal sdoss_date_premier_versement_exercice As Global.System.Nullable(Of Date), ByVal sdoss_date_donnee_fin As Global.System.Nullable(Of Date), ByVal sdoss_proces_parti As Global.System.Nullable(Of Boolean), ByVal sdoss_obsv_proces_parti As String, ByVal sdoss_affich_rens_addi As Global.System.Nullable(Of Boolean), ByVal sdoss_comite_equite_salariale As Global.System.Nullable(Of Boolean), ByVal sdoss_obsv_rens_addi As String, ByVal sdoss_infos_proces_parti As String) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(DossierID,Integer)
            If (sdoss_date_effective.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(sdoss_date_effective.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (sdoss_type Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(sdoss_type,String)
            End If
            If (sdoss_taille_entreprise.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(3).Value = CType(sdoss_taille_entreprise.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_delai_real.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(sdoss_date_delai_real.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (sdoss_mode_evaluation.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(sdoss_mode_evaluation.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (sdoss_methode_estimation.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(sdoss_methode_estimation.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_premier_versement.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(sdoss_date_premier_versement.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (sdoss_mode_versement Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(sdoss_mode_versement,String)
            End If
            If (sdoss_date_avis_affich.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(sdoss_date_avis_affich.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (sdoss_moyens_avis_affich Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(sdoss_moyens_avis_affich,String)
            End If
            If (sdoss_emis_avis_affich.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(sdoss_emis_avis_affich.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_affich.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(sdoss_date_affich.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_nouv_affich.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(sdoss_date_nouv_affich.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (sdoss_repond_affich Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(sdoss_repond_affich,String)
            End If
            If (sdoss_modif_nouv_affich.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(sdoss_modif_nouv_affich.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (sdoss_precis_modif_nouv_affich Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(sdoss_precis_modif_nouv_affich,String)
            End If
            If (sdoss_description_affich_10_49 Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(sdoss_description_affich_10_49,String)
            End If
            If (sdoss_description_affich_prog Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(sdoss_description_affich_prog,String)
            End If
            If (sdoss_description_affich_prog_autre Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(sdoss_description_affich_prog_autre,String)
            End If
            If (sdoss_maintien_realise_par.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(sdoss_maintien_realise_par.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (sdoss_description_affich_maintien Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(sdoss_description_affich_maintien,String)
            End If
            If (sdoss_maintien_affich_liste Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(sdoss_maintien_affich_liste,String)
            End If
            If (sdoss_date_donnee.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(sdoss_date_donnee.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Sdoss_nbr_membre_comite.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(Sdoss_nbr_membre_comite.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Sdoss_presence_assoc.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(Sdoss_presence_assoc.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Sdoss_modif_étapes.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(Sdoss_modif_étapes.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Sdoss_precision_modif_etape Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(Sdoss_precision_modif_etape,String)
            End If
            If (Sdoss_nom_assoc_accredite Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(Sdoss_nom_assoc_accredite,String)
            End If
            If (Sdoss_mode_aff_actif.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(Sdoss_mode_aff_actif.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_premier_versement_exercice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(30).Value = CType(sdoss_date_premier_versement_exercice.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_donnee_fin.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(31).Value = CType(sdoss_date_donnee_fin.Value,Date)
            Else
                Me.Adapter.InsertCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (sdoss_proces_parti.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(32).Value = CType(sdoss_proces_parti.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (sdoss_obsv_proces_parti Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(33).Value = CType(sdoss_obsv_proces_parti,String)
            End If
            If (sdoss_affich_rens_addi.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(34).Value = CType(sdoss_affich_rens_addi.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (sdoss_comite_equite_salariale.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(35).Value = CType(sdoss_comite_equite_salariale.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (sdoss_obsv_rens_addi Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(36).Value = CType(sdoss_obsv_rens_addi,String)
            End If
            If (sdoss_infos_proces_parti Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(37).Value = CType(sdoss_infos_proces_parti,String)
            End If
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.InsertCommand.Connection.State
            If ((Me.Adapter.InsertCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.InsertCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.InsertCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.InsertCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal DossierID As Integer, ByVal sdoss_date_effective As Global.System.Nullable(Of Date), ByVal sdoss_type As String, ByVal sdoss_taille_entreprise As Global.System.Nullable(Of Integer), ByVal sdoss_date_delai_real As Global.System.Nullable(Of Date), ByVal sdoss_mode_evaluation As Global.System.Nullable(Of Integer), ByVal sdoss_methode_estimation As Global.System.Nullable(Of Integer), ByVal sdoss_date_premier_versement As Global.System.Nullable(Of Date), ByVal sdoss_mode_versement As String, ByVal sdoss_date_avis_affich As Global.System.Nullable(Of Date), ByVal sdoss_moyens_avis_affich As String, ByVal sdoss_emis_avis_affich As Global.System.Nullable(Of Boolean), ByVal sdoss_date_affich As Global.System.Nullable(Of Date), ByVal sdoss_date_nouv_affich As Global.System.Nullable(Of Date), ByVal sdoss_repond_affich As String, ByVal sdoss_modif_nouv_affich As Global.System.Nullable(Of Boolean), ByVal sdoss_precis_modif_nouv_affich As String, ByVal sdoss_description_affich_10_49 As String, ByVal sdoss_description_affich_prog As String, ByVal sdoss_description_affich_prog_autre As String, ByVal sdoss_maintien_realise_par As Global.System.Nullable(Of Integer), ByVal sdoss_description_affich_maintien As String, ByVal sdoss_maintien_affich_liste As String, ByVal sdoss_date_donnee As Global.System.Nullable(Of Date), ByVal Sdoss_nbr_membre_comite As Global.System.Nullable(Of Integer), ByVal Sdoss_presence_assoc As Global.System.Nullable(Of Boolean), ByVal Sdoss_modif_étapes As Global.System.Nullable(Of Boolean), ByVal Sdoss_precision_modif_etape As String, ByVal Sdoss_nom_assoc_accredite As String, ByVal Sdoss_mode_aff_actif As Global.System.Nullable(Of Boolean), ByVal sdoss_date_premier_versement_exercice As Global.System.Nullable(Of Date), ByVal sdoss_date_donnee_fin As Global.System.Nullable(Of Date), ByVal sdoss_proces_parti As Global.System.Nullable(Of Boolean), ByVal sdoss_obsv_proces_parti As String, ByVal sdoss_affich_rens_addi As Global.System.Nullable(Of Boolean), ByVal sdoss_comite_equite_salariale As Global.System.Nullable(Of Boolean), ByVal sdoss_obsv_rens_addi As String, ByVal sdoss_infos_proces_parti As String, ByVal Original_Sous_dossierID As Integer, ByVal Original_DossierID As Integer, ByVal Original_sdoss_date_effective As Global.System.Nullable(Of Date), ByVal Original_sdoss_type As String, ByVal Original_sdoss_taille_entreprise As Global.System.Nullable(Of Integer), ByVal Original_sdoss_date_delai_real As Global.System.Nullable(Of Date), ByVal Original_sdoss_mode_evaluation As Global.System.Nullable(Of Integer), ByVal Original_sdoss_methode_estimation As Global.System.Nullable(Of Integer), ByVal Original_sdoss_date_premier_versement As Global.System.Nullable(Of Date), ByVal Original_sdoss_mode_versement As String, ByVal Original_sdoss_date_avis_affich As Global.System.Nullable(Of Date), ByVal Original_sdoss_moyens_avis_affich As String, ByVal Original_sdoss_emis_avis_affich As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_date_affich As Global.System.Nullable(Of Date), ByVal Original_sdoss_date_nouv_affich As Global.System.Nullable(Of Date), ByVal Original_sdoss_modif_nouv_affich As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_maintien_realise_par As Global.System.Nullable(Of Integer), ByVal Original_sdoss_date_donnee As Global.System.Nullable(Of Date), ByVal Original_Sdoss_nbr_membre_comite As Global.System.Nullable(Of Integer), ByVal Original_Sdoss_presence_assoc As Global.System.Nullable(Of Boolean), ByVal Original_Sdoss_modif_étapes As Global.System.Nullable(Of Boolean), ByVal Original_Sdoss_nom_assoc_accredite As String, ByVal Original_Sdoss_mode_aff_actif As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_date_premier_versement_exercice As Global.System.Nullable(Of Date), ByVal Original_sdoss_date_donnee_fin As Global.System.Nullable(Of Date), ByVal Original_sdoss_proces_parti As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_affich_rens_addi As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_comite_equite_salariale As Global.System.Nullable(Of Boolean), ByVal Sous_dossierID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(DossierID,Integer)
            If (sdoss_date_effective.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(sdoss_date_effective.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (sdoss_type Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(2).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(sdoss_type,String)
            End If
            If (sdoss_taille_entreprise.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(3).Value = CType(sdoss_taille_entreprise.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_delai_real.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(sdoss_date_delai_real.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (sdoss_mode_evaluation.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(sdoss_mode_evaluation.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (sdoss_methode_estimation.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(sdoss_methode_estimation.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_premier_versement.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(sdoss_date_premier_versement.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (sdoss_mode_versement Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(sdoss_mode_versement,String)
            End If
            If (sdoss_date_avis_affich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(sdoss_date_avis_affich.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (sdoss_moyens_avis_affich Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(sdoss_moyens_avis_affich,String)
            End If
            If (sdoss_emis_avis_affich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(sdoss_emis_avis_affich.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_affich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(sdoss_date_affich.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_nouv_affich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(sdoss_date_nouv_affich.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (sdoss_repond_affich Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(sdoss_repond_affich,String)
            End If
            If (sdoss_modif_nouv_affich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(sdoss_modif_nouv_affich.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (sdoss_precis_modif_nouv_affich Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(sdoss_precis_modif_nouv_affich,String)
            End If
            If (sdoss_description_affich_10_49 Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(sdoss_description_affich_10_49,String)
            End If
            If (sdoss_description_affich_prog Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(sdoss_description_affich_prog,String)
            End If
            If (sdoss_description_affich_prog_autre Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(sdoss_description_affich_prog_autre,String)
            End If
            If (sdoss_maintien_realise_par.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(sdoss_maintien_realise_par.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            End If
            If (sdoss_description_affich_maintien Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(sdoss_description_affich_maintien,String)
            End If
            If (sdoss_maintien_affich_liste Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(sdoss_maintien_affich_liste,String)
            End If
            If (sdoss_date_donnee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(sdoss_date_donnee.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Sdoss_nbr_membre_comite.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(Sdoss_nbr_membre_comite.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (Sdoss_presence_assoc.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(Sdoss_presence_assoc.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Sdoss_modif_étapes.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(Sdoss_modif_étapes.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (Sdoss_precision_modif_etape Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(Sdoss_precision_modif_etape,String)
            End If
            If (Sdoss_nom_assoc_accredite Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(Sdoss_nom_assoc_accredite,String)
            End If
            If (Sdoss_mode_aff_actif.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(Sdoss_mode_aff_actif.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_premier_versement_exercice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(30).Value = CType(sdoss_date_premier_versement_exercice.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(30).Value = Global.System.DBNull.Value
            End If
            If (sdoss_date_donnee_fin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(31).Value = CType(sdoss_date_donnee_fin.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (sdoss_proces_parti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(sdoss_proces_parti.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (sdoss_obsv_proces_parti Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(sdoss_obsv_proces_parti,String)
            End If
            If (sdoss_affich_rens_addi.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(sdoss_affich_rens_addi.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = Global.System.DBNull.Value
            End If
            If (sdoss_comite_equite_salariale.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(35).Value = CType(sdoss_comite_equite_salariale.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(35).Value = Global.System.DBNull.Value
            End If
            If (sdoss_obsv_rens_addi Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(sdoss_obsv_rens_addi,String)
            End If
            If (sdoss_infos_proces_parti Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(sdoss_infos_proces_parti,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(38).Value = CType(Original_Sous_dossierID,Integer)
            Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_DossierID,Integer)
            If (Original_sdoss_date_effective.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_sdoss_date_effective.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_type Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_sdoss_type,String)
            End If
            If (Original_sdoss_taille_entreprise.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_sdoss_taille_entreprise.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_delai_real.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_sdoss_date_delai_real.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_mode_evaluation.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_sdoss_mode_evaluation.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_methode_estimation.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_sdoss_methode_estimation.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_premier_versement.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_sdoss_date_premier_versement.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_mode_versement Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_sdoss_mode_versement,String)
            End If
            If (Original_sdoss_date_avis_affich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_sdoss_date_avis_affich.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_moyens_avis_affich Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_sdoss_moyens_avis_affich,String)
            End If
            If (Original_sdoss_emis_avis_affich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_sdoss_emis_avis_affich.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_affich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_sdoss_date_affich.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_nouv_affich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_sdoss_date_nouv_affich.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_modif_nouv_affich.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_sdoss_modif_nouv_affich.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_maintien_realise_par.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_sdoss_maintien_realise_par.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_donnee.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_sdoss_date_donnee.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (Original_Sdoss_nbr_membre_comite.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_Sdoss_nbr_membre_comite.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (Original_Sdoss_presence_assoc.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_Sdoss_presence_assoc.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (Original_Sdoss_modif_étapes.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_Sdoss_modif_étapes.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (Original_Sdoss_nom_assoc_accredite Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_Sdoss_nom_assoc_accredite,String)
            End If
            If (Original_Sdoss_mode_aff_actif.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_Sdoss_mode_aff_actif.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_premier_versement_exercice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_sdoss_date_premier_versement_exercice.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_date_donnee_fin.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_sdoss_date_donnee_fin.Value,Date)
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_proces_parti.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = CType(Original_sdoss_proces_parti.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(86).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(87).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_affich_rens_addi.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = CType(Original_sdoss_affich_rens_addi.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(88).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(89).Value = Global.System.DBNull.Value
            End If
            If (Original_sdoss_comite_equite_salariale.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = CType(Original_sdoss_comite_equite_salariale.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(90).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(91).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(92).Value = CType(Sous_dossierID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Try 
                Dim returnValue As Integer = Me.Adapter.UpdateCommand.ExecuteNonQuery
                Return returnValue
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal DossierID As Integer, ByVal sdoss_date_effective As Global.System.Nullable(Of Date), ByVal sdoss_type As String, ByVal sdoss_taille_entreprise As Global.System.Nullable(Of Integer), ByVal sdoss_date_delai_real As Global.System.Nullable(Of Date), ByVal sdoss_mode_evaluation As Global.System.Nullable(Of Integer), ByVal sdoss_methode_estimation As Global.System.Nullable(Of Integer), ByVal sdoss_date_premier_versement As Global.System.Nullable(Of Date), ByVal sdoss_mode_versement As String, ByVal sdoss_date_avis_affich As Global.System.Nullable(Of Date), ByVal sdoss_moyens_avis_affich As String, ByVal sdoss_emis_avis_affich As Global.System.Nullable(Of Boolean), ByVal sdoss_date_affich As Global.System.Nullable(Of Date), ByVal sdoss_date_nouv_affich As Global.System.Nullable(Of Date), ByVal sdoss_repond_affich As String, ByVal sdoss_modif_nouv_affich As Global.System.Nullable(Of Boolean), ByVal sdoss_precis_modif_nouv_affich As String, ByVal sdoss_description_affich_10_49 As String, ByVal sdoss_description_affich_prog As String, ByVal sdoss_description_affich_prog_autre As String, ByVal sdoss_maintien_realise_par As Global.System.Nullable(Of Integer), ByVal sdoss_description_affich_maintien As String, ByVal sdoss_maintien_affich_liste As String, ByVal sdoss_date_donnee As Global.System.Nullable(Of Date), ByVal Sdoss_nbr_membre_comite As Global.System.Nullable(Of Integer), ByVal Sdoss_presence_assoc As Global.System.Nullable(Of Boolean), ByVal Sdoss_modif_étapes As Global.System.Nullable(Of Boolean), ByVal Sdoss_precision_modif_etape As String, ByVal Sdoss_nom_assoc_accredite As String, ByVal Sdoss_mode_aff_actif As Global.System.Nullable(Of Boolean), ByVal sdoss_date_premier_versement_exercice As Global.System.Nullable(Of Date), ByVal sdoss_date_donnee_fin As Global.System.Nullable(Of Date), ByVal sdoss_proces_parti As Global.System.Nullable(Of Boolean), ByVal sdoss_obsv_proces_parti As String, ByVal sdoss_affich_rens_addi As Global.System.Nullable(Of Boolean), ByVal sdoss_comite_equite_salariale As Global.System.Nullable(Of Boolean), ByVal sdoss_obsv_rens_addi As String, ByVal sdoss_infos_proces_parti As String, ByVal Original_Sous_dossierID As Integer, ByVal Original_DossierID As Integer, ByVal Original_sdoss_date_effective As Global.System.Nullable(Of Date), ByVal Original_sdoss_type As String, ByVal Original_sdoss_taille_entreprise As Global.System.Nullable(Of Integer), ByVal Original_sdoss_date_delai_real As Global.System.Nullable(Of Date), ByVal Original_sdoss_mode_evaluation As Global.System.Nullable(Of Integer), ByVal Original_sdoss_methode_estimation As Global.System.Nullable(Of Integer), ByVal Original_sdoss_date_premier_versement As Global.System.Nullable(Of Date), ByVal Original_sdoss_mode_versement As String, ByVal Original_sdoss_date_avis_affich As Global.System.Nullable(Of Date), ByVal Original_sdoss_moyens_avis_affich As String, ByVal Original_sdoss_emis_avis_affich As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_date_affich As Global.System.Nullable(Of Date), ByVal Original_sdoss_date_nouv_affich As Global.System.Nullable(Of Date), ByVal Original_sdoss_modif_nouv_affich As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_maintien_realise_par As Global.System.Nullable(Of Integer), ByVal Original_sdoss_date_donnee As Global.System.Nullable(Of Date), ByVal Original_Sdoss_nbr_membre_comite As Global.System.Nullable(Of Integer), ByVal Original_Sdoss_presence_assoc As Global.System.Nullable(Of Boolean), ByVal Original_Sdoss_modif_étapes As Global.System.Nullable(Of Boolean), ByVal Original_Sdoss_nom_assoc_accredite As String, ByVal Original_Sdoss_mode_aff_actif As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_date_premier_versement_exercice As Global.System.Nullable(Of Date), ByVal Original_sdoss_date_donnee_fin As Global.System.Nullable(Of Date), ByVal Original_sdoss_proces_parti As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_affich_rens_addi As Global.System.Nullable(Of Boolean), ByVal Original_sdoss_comite_equite_salariale As Global.System.Nullable(Of Boolean)) As Integer
            Return Me.Update(DossierID, sdoss_date_effective, sdoss_type, sdoss_taille_entreprise, sdoss_date_delai_real, sdoss_mode_evaluation, sdoss_methode_estimation, sdoss_date_premier_versement, sdoss_mode_versement, sdoss_date_avis_affich, sdoss_moyens_avis_affich, sdoss_emis_avis_affich, sdoss_date_affich, sdoss_date_nouv_affich, sdoss_repond_affich, sdoss_modif_nouv_affich, sdoss_precis_modif_nouv_affich, sdoss_description_affich_10_49, sdoss_description_affich_prog, sdoss_description_affich_prog_autre, sdoss_maintien_realise_par, sdoss_description_affich_maintien, sdoss_maintien_affich_liste, sdoss_date_donnee, Sdoss_nbr_membre_comite, Sdoss_presence_assoc, Sdoss_modif_étapes, Sdoss_precision_modif_etape, Sdoss_nom_assoc_accredite, Sdoss_mode_aff_actif, sdoss_date_premier_versement_exercice, sdoss_date_donnee_fin, sdoss_proces_parti, sdoss_obsv_proces_parti, sdoss_affich_rens_addi, sdoss_comite_equite_salariale, sdoss_obsv_rens_addi, sdoss_infos_proces_parti, Original_Sous_dossierID, Original_DossierID, Original_sdoss_date_effective, Original_sdoss_type, Original_sdoss_taille_entreprise, Original_sdoss_date_delai_real, Original_sdoss_mode_evaluation, Original_sdoss_methode_estimation, Original_sdoss_date_premier_versement, Original_sdoss_mode_versement, Original_sdoss_date_avis_affich, Original_sdoss_moyens_avis_affich, Original_sdoss_emis_avis_affich, Original_sdoss_date_affich, Original_sdoss_date_nouv_affich, Original_sdoss_modif_nouv_affich, Original_sdoss_maintien_realise_par, Original_sdoss_date_donnee, Original_Sdoss_nbr_membre_comite, Original_Sdoss_presence_assoc, Original_Sdoss_modif_étapes, Original_Sdoss_nom_assoc_accredite, Original_Sdoss_mode_aff_actif, Original_sdoss_date_premier_versement_exercice, Original_sdoss_date_donnee_fin, Original_sdoss_proces_parti, Original_sdoss_affich_rens_addi, Original_sdoss_comite_equite_salariale, Original_Sous_dossierID)
        End Function
    End Class
    
End Namespace
