Namespace Categorie_EmploiDataSetTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class Categorie_EmploiTableAdapter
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
            tableMapping.DataSetTable = "Categorie_Emploi"
            tableMapping.ColumnMappings.Add("categ_empl_ID", "categ_empl_ID")
            tableMapping.ColumnMappings.Add("Sous_dossierID", "Sous_dossierID")
            tableMapping.ColumnMappings.Add("categ_num", "categ_num")
            tableMapping.ColumnMappings.Add("categ_nom", "categ_nom")
            tableMapping.ColumnMappings.Add("categ_taux_horaire", "categ_taux_horaire")
            tableMapping.ColumnMappings.Add("categ_ecart_calc_dollar", "categ_ecart_calc_dollar")
            tableMapping.ColumnMappings.Add("categ_ecart_calc_pourcen", "categ_ecart_calc_pourcen")
            tableMapping.ColumnMappings.Add("categ_nbr_versement", "categ_nbr_versement")
            tableMapping.ColumnMappings.Add("categ_choix_mod_ind", "categ_choix_mod_ind")
            tableMapping.ColumnMappings.Add("categ_resp_semb", "categ_resp_semb")
            tableMapping.ColumnMappings.Add("categ_taux_unique", "categ_taux_unique")
            tableMapping.ColumnMappings.Add("categ_meme_echelle", "categ_meme_echelle")
            tableMapping.ColumnMappings.Add("categ_progression", "categ_progression")
            tableMapping.ColumnMappings.Add("categ_flex_av_semb", "categ_flex_av_semb")
            tableMapping.ColumnMappings.Add("categ_justification", "categ_justification")
            tableMapping.ColumnMappings.Add("categ_nbr_femme", "categ_nbr_femme")
            tableMapping.ColumnMappings.Add("categ_nbr_homme", "categ_nbr_homme")
            tableMapping.ColumnMappings.Add("categ_stereotype", "categ_stereotype")
            tableMapping.ColumnMappings.Add("categ_historique", "categ_historique")
            tableMapping.ColumnMappings.Add("categ_pourcen_effectif", "categ_pourcen_effectif")
            tableMapping.ColumnMappings.Add("categ_decis_predomin", "categ_decis_predomin")
            tableMapping.ColumnMappings.Add("categ_just_decis_predomin", "categ_just_decis_predomin")
            tableMapping.ColumnMappings.Add("categ_valeur_pontg", "categ_valeur_pontg")
            tableMapping.ColumnMappings.Add("groupe_avantage_id", "groupe_avantage_id")
            tableMapping.ColumnMappings.Add("categ_remun_flexible", "categ_remun_flexible")
            tableMapping.ColumnMappings.Add("categ_avantage_pecun", "categ_avantage_pecun")
            tableMapping.ColumnMappings.Add("categ_ecart_autorise", "categ_ecart_autorise")
            tableMapping.ColumnMappings.Add("categ_just_ecart_autorise", "categ_just_ecart_autorise")
            tableMapping.ColumnMappings.Add("categ_ecart_calc_exercice", "categ_ecart_calc_exercice")
            tableMapping.ColumnMappings.Add("categ_nbr_versement_exercice", "categ_nbr_versement_exercice")
            tableMapping.ColumnMappings.Add("categ_ecart_saisi_exercice", "categ_ecart_saisi_exercice")
            Me._adapter.TableMappings.Add(tableMapping)
            Me._adapter.DeleteCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.DeleteCommand.Connection = Me.Connection
            Me._adapter.DeleteCommand.CommandText = "DELETE FROM [Categorie_Emploi] WHERE (([categ_empl_ID] = @Original_categ_empl_ID"& _ 
                ") AND ([Sous_dossierID] = @Original_Sous_dossierID) AND ((@IsNull_categ_num = 1 "& _ 
                "AND [categ_num] IS NULL) OR ([categ_num] = @Original_categ_num)) AND ([categ_nom"& _ 
                "] = @Original_categ_nom) AND ([categ_taux_horaire] = @Original_categ_taux_horair"& _ 
                "e) AND ((@IsNull_categ_ecart_calc_dollar = 1 AND [categ_ecart_calc_dollar] IS NU"& _ 
                "LL) OR ([categ_ecart_calc_dollar] = @Original_categ_ecart_calc_dollar)) AND ((@I"& _ 
                "sNull_categ_ecart_calc_pourcen = 1 AND [categ_ecart_calc_pourcen] IS NULL) OR (["& _ 
                "categ_ecart_calc_pourcen] = @Original_categ_ecart_calc_pourcen)) AND ((@IsNull_c"& _ 
                "ateg_nbr_versement = 1 AND [categ_nbr_versement] IS NULL) OR ([categ_nbr_verseme"& _ 
                "nt] = @Original_categ_nbr_versement)) AND ((@IsNull_categ_choix_mod_ind = 1 AND ["& _ 
                "categ_choix_mod_ind] IS NULL) OR ([categ_choix_mod_ind] = @Original_categ_choix"& _ 
                "_mod_ind)) AND ((@IsNull_categ_resp_semb = 1 AND [categ_resp_semb] IS NULL) OR ("& _ 
                "[categ_resp_semb] = @Original_categ_resp_semb)) AND ((@IsNull_categ_taux_unique "& _ 
                "= 1 AND [categ_taux_unique] IS NULL) OR ([categ_taux_unique] = @Original_categ_t"& _ 
                "aux_unique)) AND ((@IsNull_categ_meme_echelle = 1 AND [categ_meme_echelle] IS NU"& _ 
                "LL) OR ([categ_meme_echelle] = @Original_categ_meme_echelle)) AND ((@IsNull_cate"& _ 
                "g_progression = 1 AND [categ_progression] IS NULL) OR ([categ_progression] = @Or"& _ 
                "iginal_categ_progression)) AND ((@IsNull_categ_flex_av_semb = 1 AND [categ_flex"& _ 
                "_av_semb] IS NULL) OR ([categ_flex_av_semb] = @Original_categ_flex_av_semb)) AND"& _ 
                " ((@IsNull_categ_nbr_femme = 1 AND [categ_nbr_femme] IS NULL) OR ([categ_nbr_fem"& _ 
                "me] = @Original_categ_nbr_femme)) AND ((@IsNull_categ_nbr_homme = 1 AND [categ_n"& _ 
                "br_homme] IS NULL) OR ([categ_nbr_homme] = @Original_categ_nbr_homme)) AND ((@Is"& _ 
                "Null_categ_stereotype = 1 AND [categ_stereotype] IS NULL) OR ([categ_stereotype]"& _ 
                " = @Original_categ_stereotype)) AND ((@IsNull_categ_historique = 1 AND [categ_hi"& _ 
                "storique] IS NULL) OR ([categ_historique] = @Original_categ_historique)) AND ((@"& _ 
                "IsNull_categ_pourcen_effectif = 1 AND [categ_pourcen_effectif] IS NULL) OR ([cat"& _ 
                "eg_pourcen_effectif] = @Original_categ_pourcen_effectif)) AND ((@IsNull_categ_de"& _ 
                "cis_predomin = 1 AND [categ_decis_predomin] IS NULL) OR ([categ_decis_predomin] "& _ 
                "= @Original_categ_decis_predomin)) AND ((@IsNull_categ_just_decis_predomin = 1 A"& _ 
                "ND [categ_just_decis_predomin] IS NULL) OR ([categ_just_decis_predomin] = @Origi"& _ 
                "nal_categ_just_decis_predomin)) AND ((@IsNull_categ_valeur_pontg = 1 AND [categ_"& _ 
                "valeur_pontg] IS NULL) OR ([categ_valeur_pontg] = @Original_categ_valeur_pontg)) "& _ 
                "AND ((@IsNull_groupe_avantage_id = 1 AND [groupe_avantage_id] IS NULL) OR ([grou"& _ 
                "pe_avantage_id] = @Original_groupe_avantage_id)) AND ((@IsNull_categ_remun_flexi"& _ 
                "ble = 1 AND [categ_remun_flexible] IS NULL) OR ([categ_remun_flexible] = @Origin"& _ 
                "al_categ_remun_flexible)) AND ((@IsNull_categ_avantage_pecun = 1 AND [categ_avan"& _ 
                "tage_pecun] IS NULL) OR ([categ_avantage_pecun] = @Original_categ_avantage_pecun"& _ 
                ")) AND ((@IsNull_categ_ecart_autorise = 1 AND [categ_ecart_autorise] IS NULL) OR "& _ 
                "([categ_ecart_autorise] = @Original_categ_ecart_autorise)) AND ((@IsNull_categ_j"& _ 
                "ust_ecart_autorise = 1 AND [categ_just_ecart_autorise] IS NULL) OR ([categ_just_"& _ 
                "ecart_autorise] = @Original_categ_just_ecart_autorise)) AND ((@IsNull_categ_ecar"& _ 
                "t_calc_exercice = 1 AND [categ_ecart_calc_exercice] IS NULL) OR ([categ_ecart_calc_"& _ 
                "exercice] = @Original_categ_ecart_calc_exercice)) AND ((@IsNull_categ_nbr_versement"& _ 
                "_exercice = 1 AND [categ_nbr_versement_exercice] IS NULL) OR ([categ_nbr_verseme"& _ 
                "nt_exercice] = @Original_categ_nbr_versement_exercice)) AND ((@IsNull_categ_taux"& _ 
                "_compar_exercice = 1 AND [categ_ecart_saisi_exercice] IS NULL) OR ([categ_ecart_"& _ 
                "saisi_exercice] = @Original_categ_taux_compar_exercice)))"
            Me._adapter.DeleteCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_empl_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_empl_ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sous_dossierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_dossierID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_num", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_num", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_num", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_num", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_nom", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nom", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_taux_horaire", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "categ_taux_horaire", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_ecart_calc_dollar", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_ecart_calc_dollar", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_ecart_calc_dollar", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_calc_dollar", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_ecart_calc_pourcen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_ecart_calc_pourcen", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_ecart_calc_pourcen", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 5, "categ_ecart_calc_pourcen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_nbr_versement", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_nbr_versement", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_choix_mod_ind", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_choix_mod_ind", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_choix_mod_ind", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_choix_mod_ind", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_resp_semb", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_resp_semb", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_resp_semb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_resp_semb", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_taux_unique", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_taux_unique", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_taux_unique", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_taux_unique", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_meme_echelle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_meme_echelle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_meme_echelle", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_meme_echelle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_progression", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_progression", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_progression", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_progression", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_flex_av_semb", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_flex_av_semb", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_flex_av_semb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_flex_av_semb", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_nbr_femme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_femme", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_nbr_femme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_femme", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_nbr_homme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_homme", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_nbr_homme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_homme", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_stereotype", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_stereotype", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_stereotype", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_stereotype", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_historique", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_historique", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_historique", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_historique", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_pourcen_effectif", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_pourcen_effectif", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_pourcen_effectif", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_pourcen_effectif", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_decis_predomin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_decis_predomin", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_decis_predomin", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_decis_predomin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_just_decis_predomin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_decis_predomin", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_just_decis_predomin", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_decis_predomin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_valeur_pontg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_valeur_pontg", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_valeur_pontg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_valeur_pontg", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "groupe_avantage_id", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "groupe_avantage_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_remun_flexible", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_remun_flexible", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_remun_flexible", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_remun_flexible", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_avantage_pecun", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_avantage_pecun", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_avantage_pecun", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_avantage_pecun", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_ecart_autorise", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_ecart_autorise", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_ecart_autorise", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_autorise", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_just_ecart_autorise", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_ecart_autorise", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_just_ecart_autorise", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_ecart_autorise", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_ecart_calc_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_ecart_calc_exercice", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_ecart_calc_exercice", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_calc_exercice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_nbr_versement_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement_exercice", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_nbr_versement_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement_exercice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_taux_compar_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_ecart_saisi_exercice", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.DeleteCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_taux_compar_exercice", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_saisi_exercice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.InsertCommand.Connection = Me.Connection
            Me._adapter.InsertCommand.CommandText = "INSERT INTO [Categorie_Emploi] ([Sous_dossierID], [categ_num], [categ_nom], [cat"& _ 
                "eg_taux_horaire], [categ_ecart_calc_dollar], [categ_ecart_calc_pourcen], [categ_"& _ 
                "nbr_versement], [categ_choix_mod_ind], [categ_resp_semb], [categ_taux_unique], ["& _ 
                "categ_meme_echelle], [categ_progression], [categ_flex_av_semb], [categ_justificat"& _ 
                "ion], [categ_nbr_femme], [categ_nbr_homme], [categ_stereotype], [categ_historique"& _ 
                "], [categ_pourcen_effectif], [categ_decis_predomin], [categ_just_decis_predomin]"& _ 
                ", [categ_valeur_pontg], [groupe_avantage_id], [categ_remun_flexible], [categ_ava"& _ 
                "ntage_pecun], [categ_ecart_autorise], [categ_just_ecart_autorise], [categ_ecart_"& _ 
                "calc_exercice], [categ_nbr_versement_exercice], [categ_ecart_saisi_exercice]) VALUE"& _ 
                "S (@Sous_dossierID, @categ_num, @categ_nom, @categ_taux_horaire, @categ_ecart_ca"& _ 
                "lc_dollar, @categ_ecart_calc_pourcen, @categ_nbr_versement, @categ_choix_mod_ind"& _ 
                ", @categ_resp_semb, @categ_taux_unique, @categ_meme_echelle, @categ_progression,"& _ 
                " @categ_flex_av_semb, @categ_justification, @categ_nbr_femme, @categ_nbr_homme, "& _ 
                "@categ_stereotype, @categ_historique, @categ_pourcen_effectif, @categ_decis_pred"& _ 
                "omin, @categ_just_decis_predomin, @categ_valeur_pontg, @groupe_avantage_id, @cat"& _ 
                "eg_remun_flexible, @categ_avantage_pecun, @categ_ecart_autorise, @categ_just_eca"& _ 
                "rt_autorise, @categ_ecart_calc_exercice, @categ_nbr_versement_exercice, @categ_ecar"& _ 
                "t_saisi_exercice);"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT categ_empl_ID, Sous_dossierID, categ_num"& _ 
                ", categ_nom, categ_taux_horaire, categ_ecart_calc_dollar, categ_ecart_calc_pourc"& _ 
                "en, categ_nbr_versement, categ_choix_mod_ind, categ_resp_semb, categ_taux_unique"& _ 
                ", categ_meme_echelle, categ_progression, categ_flex_av_semb, categ_justification"& _ 
                ", categ_nbr_femme, categ_nbr_homme, categ_stereotype, categ_historique, categ_pou"& _ 
                "rcen_effectif, categ_decis_predomin, categ_just_decis_predomin, categ_valeur_pon"& _ 
                "tg, groupe_avantage_id, categ_remun_flexible, categ_avantage_pecun, categ_ecart_"& _ 
                "autorise, categ_just_ecart_autorise, categ_ecart_calc_exercice, categ_nbr_versement"& _ 
                "_exercice, categ_ecart_saisi_exercice FROM Categorie_Emploi WHERE (categ_empl_ID"& _ 
                " = SCOPE_IDENTITY())"
            Me._adapter.InsertCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sous_dossierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_dossierID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_num", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_num", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_nom", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nom", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_taux_horaire", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "categ_taux_horaire", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_ecart_calc_dollar", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_calc_dollar", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_ecart_calc_pourcen", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 5, "categ_ecart_calc_pourcen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_nbr_versement", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_choix_mod_ind", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_choix_mod_ind", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_resp_semb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_resp_semb", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_taux_unique", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_taux_unique", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_meme_echelle", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_meme_echelle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_progression", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_progression", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_flex_av_semb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_flex_av_semb", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_justification", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_justification", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_nbr_femme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_femme", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_nbr_homme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_homme", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_stereotype", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_stereotype", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_historique", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_historique", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_pourcen_effectif", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_pourcen_effectif", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_decis_predomin", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_decis_predomin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_just_decis_predomin", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_decis_predomin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_valeur_pontg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_valeur_pontg", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "groupe_avantage_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_remun_flexible", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_remun_flexible", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_avantage_pecun", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_avantage_pecun", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_ecart_autorise", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_autorise", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_just_ecart_autorise", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_ecart_autorise", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_ecart_calc_exercice", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_calc_exercice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_nbr_versement_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement_exercice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.InsertCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_ecart_saisi_exercice", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_saisi_exercice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand = New Global.System.Data.SqlClient.SqlCommand()
            Me._adapter.UpdateCommand.Connection = Me.Connection
            Me._adapter.UpdateCommand.CommandText = "UPDATE [Categorie_Emploi] SET [Sous_dossierID] = @Sous_dossierID, [categ_num] = "& _ 
                "@categ_num, [categ_nom] = @categ_nom, [categ_taux_horaire] = @categ_taux_horaire"& _ 
                ", [categ_ecart_calc_dollar] = @categ_ecart_calc_dollar, [categ_ecart_calc_pource"& _ 
                "n] = @categ_ecart_calc_pourcen, [categ_nbr_versement] = @categ_nbr_versement, [c"& _ 
                "ateg_choix_mod_ind] = @categ_choix_mod_ind, [categ_resp_semb] = @categ_resp_semb"& _ 
                ", [categ_taux_unique] = @categ_taux_unique, [categ_meme_echelle] = @categ_meme_e"& _ 
                "chelle, [categ_progression] = @categ_progression, [categ_flex_av_semb] = @categ"& _ 
                "_flex_av_semb, [categ_justification] = @categ_justification, [categ_nbr_femme] ="& _ 
                " @categ_nbr_femme, [categ_nbr_homme] = @categ_nbr_homme, [categ_stereotype] = @c"& _ 
                "ateg_stereotype, [categ_historique] = @categ_historique, [categ_pourcen_effectif"& _ 
                "] = @categ_pourcen_effectif, [categ_decis_predomin] = @categ_decis_predomin, [ca"& _ 
                "teg_just_decis_predomin] = @categ_just_decis_predomin, [categ_valeur_pontg] = @ca"& _ 
                "teg_valeur_pontg, [groupe_avantage_id] = @groupe_avantage_id, [categ_remun_flexi"& _ 
                "ble] = @categ_remun_flexible, [categ_avantage_pecun] = @categ_avantage_pecun, [ca"& _ 
                "teg_ecart_autorise] = @categ_ecart_autorise, [categ_just_ecart_autorise] = @categ"& _ 
                "_just_ecart_autorise, [categ_ecart_calc_exercice] = @categ_ecart_calc_exercice, ["& _ 
                "categ_nbr_versement_exercice] = @categ_nbr_versement_exercice, [categ_ecart_saisi_exercice] ="& _ 
                " @categ_ecart_saisi_exercice WHERE (([categ_empl_ID] = @Original_categ_empl_ID) AND "& _ 
                "([Sous_dossierID] = @Original_Sous_dossierID) AND ((@IsNull_categ_num = 1 AND [c"& _ 
                "ateg_num] IS NULL) OR ([categ_num] = @Original_categ_num)) AND ([categ_nom] = @O"& _ 
                "riginal_categ_nom) AND ([categ_taux_horaire] = @Original_categ_taux_horaire) AND"& _ 
                " ((@IsNull_categ_ecart_calc_dollar = 1 AND [categ_ecart_calc_dollar] IS NULL) OR"& _ 
                " ([categ_ecart_calc_dollar] = @Original_categ_ecart_calc_dollar)) AND ((@IsNull_"& _ 
                "categ_ecart_calc_pourcen = 1 AND [categ_ecart_calc_pourcen] IS NULL) OR ([categ_"& _ 
                "ecart_calc_pourcen] = @Original_categ_ecart_calc_pourcen)) AND ((@IsNull_categ_n"& _ 
                "br_versement = 1 AND [categ_nbr_versement] IS NULL) OR ([categ_nbr_versement] = "& _ 
                "@Original_categ_nbr_versement)) AND ((@IsNull_categ_choix_mod_ind = 1 AND [categ"& _ 
                "_choix_mod_ind] IS NULL) OR ([categ_choix_mod_ind] = @Original_categ_choix_mod_i"& _ 
                "nd)) AND ((@IsNull_categ_resp_semb = 1 AND [categ_resp_semb] IS NULL) OR ([categ"& _ 
                "_resp_semb] = @Original_categ_resp_semb)) AND ((@IsNull_categ_taux_unique = 1 AN"& _ 
                "D [categ_taux_unique] IS NULL) OR ([categ_taux_unique] = @Original_categ_taux_uni"& _ 
                "que)) AND ((@IsNull_categ_meme_echelle = 1 AND [categ_meme_echelle] IS NULL) OR ("& _ 
                "[categ_meme_echelle] = @Original_categ_meme_echelle)) AND ((@IsNull_categ_progre"& _ 
                "ssion = 1 AND [categ_progression] IS NULL) OR ([categ_progression] = @Original_c"& _ 
                "ateg_progression)) AND ((@IsNull_categ_flex_av_semb = 1 AND [categ_flex_av_semb]"& _ 
                " IS NULL) OR ([categ_flex_av_semb] = @Original_categ_flex_av_semb)) AND ((@IsNul"& _ 
                "l_categ_nbr_femme = 1 AND [categ_nbr_femme] IS NULL) OR ([categ_nbr_femme] = @Or"& _ 
                "iginal_categ_nbr_femme)) AND ((@IsNull_categ_nbr_homme = 1 AND [categ_nbr_homme]"& _ 
                " IS NULL) OR ([categ_nbr_homme] = @Original_categ_nbr_homme)) AND ((@IsNull_cate"& _ 
                "g_stereotype = 1 AND [categ_stereotype] IS NULL) OR ([categ_stereotype] = @Origin"& _ 
                "al_categ_stereotype)) AND ((@IsNull_categ_historique = 1 AND [categ_historique] "& _ 
                "IS NULL) OR ([categ_historique] = @Original_categ_historique)) AND ((@IsNull_cat"& _ 
                "eg_pourcen_effectif = 1 AND [categ_pourcen_effectif] IS NULL) OR ([categ_pourcen"& _ 
                "_effectif] = @Original_categ_pourcen_effectif)) AND ((@IsNull_categ_decis_predomi"& _ 
                "n = 1 AND [categ_decis_predomin] IS NULL) OR ([categ_decis_predomin] = @Original"& _ 
                "_categ_decis_predomin)) AND ((@IsNull_categ_just_decis_predomin = 1 AND [categ_j"& _ 
                "ust_decis_predomin] IS NULL) OR ([categ_just_decis_predomin] = @Original_categ_j"& _ 
                "ust_decis_predomin)) AND ((@IsNull_categ_valeur_pontg = 1 AND [categ_valeur_pont"& _ 
                "g] IS NULL) OR ([categ_valeur_pontg] = @Original_categ_valeur_pontg)) AND ((@IsN"& _ 
                "ull_groupe_avantage_id = 1 AND [groupe_avantage_id] IS NULL) OR ([groupe_avantag"& _ 
                "e_id] = @Original_groupe_avantage_id)) AND ((@IsNull_categ_remun_flexible = 1 AN"& _ 
                "D [categ_remun_flexible] IS NULL) OR ([categ_remun_flexible] = @Original_categ_r"& _ 
                "emun_flexible)) AND ((@IsNull_categ_avantage_pecun = 1 AND [categ_avantage_pecun"& _ 
                "] IS NULL) OR ([categ_avantage_pecun] = @Original_categ_avantage_pecun)) AND (("& _ 
                "@IsNull_categ_ecart_autorise = 1 AND [categ_ecart_autorise] IS NULL) OR ([categ"& _ 
                "_ecart_autorise] = @Original_categ_ecart_autorise)) AND ((@IsNull_categ_just_"& _ 
                "ecart_autorise = 1 AND [categ_just_ecart_autorise] IS NULL) OR ([categ_just_ecar"& _ 
                "t_autorise] = @Original_categ_just_ecart_autorise)) AND ((@IsNull_categ_ecart_ca"& _ 
                "lc_exercice = 1 AND [categ_ecart_calc_exercice] IS NULL) OR ([categ_ecart_calc_exer"& _ 
                "cice] = @Original_categ_ecart_calc_exercice)) AND ((@IsNull_categ_nbr_versement_exe"& _ 
                "rcice = 1 AND [categ_nbr_versement_exercice] IS NULL) OR ([categ_nbr_versement_e"& _ 
                "xercice] = @Original_categ_nbr_versement_exercice)) AND ((@IsNull_categ_taux_com"& _ 
                "par_exercice = 1 AND [categ_ecart_saisi_exercice] IS NULL) OR ([categ_ecart_saisi"& _ 
                "_exercice] = @Original_categ_taux_compar_exercice)));"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"SELECT categ_empl_ID, Sous"& _ 
                "_dossierID, categ_num, categ_nom, categ_taux_horaire, categ_ecart_calc_dollar, c"& _ 
                "ateg_ecart_calc_pourcen, categ_nbr_versement, categ_choix_mod_ind, categ_resp_se"& _ 
                "mb, categ_taux_unique, categ_meme_echelle, categ_progression, categ_flex_av_semb"& _ 
                ", categ_justification, categ_nbr_femme, categ_nbr_homme, categ_stereotype, categ"& _ 
                "_historique, categ_pourcen_effectif, categ_decis_predomin, categ_just_decis_pred"& _ 
                "omin, categ_valeur_pontg, groupe_avantage_id, categ_remun_flexible, categ_avantag"& _ 
                "e_pecun, categ_ecart_autorise, categ_just_ecart_autorise, categ_ecart_calc_exerc"& _ 
                "ice, categ_nbr_versement_exercice, categ_ecart_saisi_exercice FROM Categorie_Emp"& _ 
                "loi WHERE (categ_empl_ID = @categ_empl_ID)"
            Me._adapter.UpdateCommand.CommandType = Global.System.Data.CommandType.Text
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Sous_dossierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_dossierID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_num", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_num", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_nom", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nom", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_taux_horaire", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "categ_taux_horaire", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_ecart_calc_dollar", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_calc_dollar", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_ecart_calc_pourcen", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 5, "categ_ecart_calc_pourcen", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_nbr_versement", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_choix_mod_ind", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_choix_mod_ind", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_resp_semb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_resp_semb", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_taux_unique", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_taux_unique", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_meme_echelle", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_meme_echelle", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_progression", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_progression", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_flex_av_semb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_flex_av_semb", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_justification", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_justification", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_nbr_femme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_femme", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_nbr_homme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_homme", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_stereotype", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_stereotype", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_historique", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_historique", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_pourcen_effectif", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_pourcen_effectif", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_decis_predomin", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_decis_predomin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_just_decis_predomin", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_decis_predomin", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_valeur_pontg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_valeur_pontg", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "groupe_avantage_id", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_remun_flexible", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_remun_flexible", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_avantage_pecun", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_avantage_pecun", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_ecart_autorise", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_autorise", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_just_ecart_autorise", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_ecart_autorise", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_ecart_calc_exercice", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_calc_exercice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_nbr_versement_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement_exercice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_ecart_saisi_exercice", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_saisi_exercice", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_empl_ID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_empl_ID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_Sous_dossierID", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "Sous_dossierID", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_num", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_num", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_num", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_num", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_nom", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nom", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_taux_horaire", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 5, 2, "categ_taux_horaire", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_ecart_calc_dollar", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_ecart_calc_dollar", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_ecart_calc_dollar", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_calc_dollar", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_ecart_calc_pourcen", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_ecart_calc_pourcen", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_ecart_calc_pourcen", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 5, "categ_ecart_calc_pourcen", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_nbr_versement", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_nbr_versement", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_choix_mod_ind", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_choix_mod_ind", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_choix_mod_ind", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_choix_mod_ind", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_resp_semb", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_resp_semb", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_resp_semb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_resp_semb", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_taux_unique", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_taux_unique", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_taux_unique", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_taux_unique", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_meme_echelle", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_meme_echelle", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_meme_echelle", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_meme_echelle", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_progression", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_progression", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_progression", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_progression", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_flex_av_semb", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_flex_av_semb", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_flex_av_semb", Global.System.Data.SqlDbType.Bit, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_flex_av_semb", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_nbr_femme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_femme", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_nbr_femme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_femme", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_nbr_homme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_homme", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_nbr_homme", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_homme", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_stereotype", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_stereotype", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_stereotype", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_stereotype", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_historique", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_historique", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_historique", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_historique", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_pourcen_effectif", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_pourcen_effectif", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_pourcen_effectif", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_pourcen_effectif", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_decis_predomin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_decis_predomin", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_decis_predomin", Global.System.Data.SqlDbType.[Char], 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_decis_predomin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_just_decis_predomin", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_decis_predomin", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_just_decis_predomin", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_decis_predomin", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_valeur_pontg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_valeur_pontg", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_valeur_pontg", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_valeur_pontg", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "groupe_avantage_id", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_groupe_avantage_id", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "groupe_avantage_id", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_remun_flexible", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_remun_flexible", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_remun_flexible", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_remun_flexible", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_avantage_pecun", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_avantage_pecun", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_avantage_pecun", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_avantage_pecun", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_ecart_autorise", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_ecart_autorise", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_ecart_autorise", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_autorise", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_just_ecart_autorise", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_ecart_autorise", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_just_ecart_autorise", Global.System.Data.SqlDbType.VarChar, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_just_ecart_autorise", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_ecart_calc_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_ecart_calc_exercice", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_ecart_calc_exercice", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_calc_exercice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_nbr_versement_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement_exercice", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_nbr_versement_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_nbr_versement_exercice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@IsNull_categ_taux_compar_exercice", Global.System.Data.SqlDbType.Int, 0, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_ecart_saisi_exercice", Global.System.Data.DataRowVersion.Original, true, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@Original_categ_taux_compar_exercice", Global.System.Data.SqlDbType.Decimal, 0, Global.System.Data.ParameterDirection.Input, 10, 2, "categ_ecart_saisi_exercice", Global.System.Data.DataRowVersion.Original, false, Nothing, "", "", ""))
            Me._adapter.UpdateCommand.Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@categ_empl_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 0, 0, "categ_empl_ID", Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = My.MySettings.Default._MODELEConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "SELECT        categ_empl_ID, Sous_dossierID, categ_num, categ_nom, categ_ta"& _ 
                "ux_horaire, categ_ecart_calc_dollar, categ_ecart_calc_pourcen, categ_nbr_versemen"& _ 
                "t, categ_choix_mod_ind, categ_resp_semb, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                       "& _ 
                "  categ_taux_unique, categ_meme_echelle, categ_progression, categ_flex_av_semb, c"& _ 
                "ateg_justification, categ_nbr_femme, categ_nbr_homme, categ_stereotype, categ_his"& _ 
                "torique, categ_pourcen_effectif, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                       "& _ 
                "  categ_decis_predomin, categ_just_decis_predomin, categ_valeur_pontg, groupe_avan"& _ 
                "tage_id, categ_remun_flexible, categ_avantage_pecun, categ_ecart_autorise, categ"& _ 
                "_just_ecart_autorise, "&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"                       "& _ 
                "  categ_ecart_calc_exercice, categ_nbr_versement_exercice, categ_ecart_saisi_exerc"& _ 
                "ice"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"FROM            Categorie_Emploi"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.Text
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As Categorie_EmploiDataSet.Categorie_EmploiDataTable) As Integer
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
        Public Overloads Overridable Function GetData() As Categorie_EmploiDataSet.Categorie_EmploiDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            Dim dataTable As Categorie_EmploiDataSet.Categorie_EmploiDataTable = New Categorie_EmploiDataSet.Categorie_EmploiDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataTable As Categorie_EmploiDataSet.Categorie_EmploiDataTable) As Integer
            Return Me.Adapter.Update(dataTable)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
        Public Overloads Overridable Function Update(ByVal dataSet As Categorie_EmploiDataSet) As Integer
            Return Me.Adapter.Update(dataSet, "Categorie_Emploi")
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
        Public Overloads Overridable Function Delete(ByVal Original_categ_empl_ID As Integer, ByVal Original_Sous_dossierID As Integer, ByVal Original_categ_num As Global.System.Nullable(Of Integer), ByVal Original_categ_nom As String, ByVal Original_categ_taux_horaire As Decimal, ByVal Original_categ_ecart_calc_dollar As Global.System.Nullable(Of Decimal), ByVal Original_categ_ecart_calc_pourcen As Global.System.Nullable(Of Decimal), ByVal Original_categ_nbr_versement As Global.System.Nullable(Of Integer), ByVal Original_categ_choix_mod_ind As Global.System.Nullable(Of Integer), ByVal Original_categ_resp_semb As Global.System.Nullable(Of Boolean), ByVal Original_categ_taux_unique As Global.System.Nullable(Of Boolean), ByVal Original_categ_meme_echelle As Global.System.Nullable(Of Boolean), ByVal Original_categ_progression As Global.System.Nullable(Of Boolean), ByVal Original_categ_flex_av_semb As Global.System.Nullable(Of Boolean), ByVal Original_categ_nbr_femme As Global.System.Nullable(Of Integer), ByVal Original_categ_nbr_homme As Global.System.Nullable(Of Integer), ByVal Original_categ_stereotype As String, ByVal Original_categ_historique As String, ByVal Original_categ_pourcen_effectif As String, ByVal Original_categ_decis_predomin As String, ByVal Original_categ_just_decis_predomin As String, ByVal Original_categ_valeur_pontg As Global.System.Nullable(Of Integer), ByVal Original_groupe_avantage_id As Global.System.Nullable(Of Integer), ByVal Original_categ_remun_flexible As Global.System.Nullable(Of Decimal), ByVal Original_categ_avantage_pecun As Global.System.Nullable(Of Decimal), ByVal Original_categ_ecart_autorise As Global.System.Nullable(Of Decimal), ByVal Original_categ_just_ecart_autorise As String, ByVal Original_categ_ecart_calc_exercice As Global.System.Nullable(Of Decimal), ByVal Original_categ_nbr_versement_exercice As Global.System.Nullable(Of Integer), ByVal Original_categ_taux_compar_exercice As Global.System.Nullable(Of Decimal)) As Integer
            Me.Adapter.DeleteCommand.Parameters(0).Value = CType(Original_categ_empl_ID,Integer)
            Me.Adapter.DeleteCommand.Parameters(1).Value = CType(Original_Sous_dossierID,Integer)
            If (Original_categ_num.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = CType(Original_categ_num.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(2).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_nom Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_categ_nom")
            Else
                Me.Adapter.DeleteCommand.Parameters(4).Value = CType(Original_categ_nom,String)
            End If
            Me.Adapter.DeleteCommand.Parameters(5).Value = CType(Original_categ_taux_horaire,Decimal)
            If (Original_categ_ecart_calc_dollar.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = CType(Original_categ_ecart_calc_dollar.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(6).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_ecart_calc_pourcen.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = CType(Original_categ_ecart_calc_pourcen.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(8).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_nbr_versement.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = CType(Original_categ_nbr_versement.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(10).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_choix_mod_ind.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = CType(Original_categ_choix_mod_ind.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(12).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_resp_semb.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = CType(Original_categ_resp_semb.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(14).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_taux_unique.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = CType(Original_categ_taux_unique.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(16).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_meme_echelle.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = CType(Original_categ_meme_echelle.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(18).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(19).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_progression.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = CType(Original_categ_progression.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(20).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_flex_av_semb.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = CType(Original_categ_flex_av_semb.Value,Boolean)
            Else
                Me.Adapter.DeleteCommand.Parameters(22).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_nbr_femme.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = CType(Original_categ_nbr_femme.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(24).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_nbr_homme.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = CType(Original_categ_nbr_homme.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(26).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_stereotype Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(28).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(29).Value = CType(Original_categ_stereotype,String)
            End If
            If (Original_categ_historique Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(30).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(31).Value = CType(Original_categ_historique,String)
            End If
            If (Original_categ_pourcen_effectif Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(33).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(33).Value = CType(Original_categ_pourcen_effectif,String)
            End If
            If (Original_categ_decis_predomin Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(34).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(35).Value = CType(Original_categ_decis_predomin,String)
            End If
            If (Original_categ_just_decis_predomin Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(37).Value = CType(Original_categ_just_decis_predomin,String)
            End If
            If (Original_categ_valeur_pontg.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = CType(Original_categ_valeur_pontg.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(38).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Original_groupe_avantage_id.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(41).Value = CType(Original_groupe_avantage_id.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(40).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_remun_flexible.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(43).Value = CType(Original_categ_remun_flexible.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(42).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_avantage_pecun.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(45).Value = CType(Original_categ_avantage_pecun.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(44).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_ecart_autorise.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(47).Value = CType(Original_categ_ecart_autorise.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(46).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_just_ecart_autorise Is Nothing) Then
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(49).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.DeleteCommand.Parameters(48).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(49).Value = CType(Original_categ_just_ecart_autorise,String)
            End If
            If (Original_categ_ecart_calc_exercice.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(51).Value = CType(Original_categ_ecart_calc_exercice.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(50).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_nbr_versement_exercice.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(53).Value = CType(Original_categ_nbr_versement_exercice.Value,Integer)
            Else
                Me.Adapter.DeleteCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_taux_compar_exercice.HasValue = true) Then
                Me.Adapter.DeleteCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.DeleteCommand.Parameters(55).Value = CType(Original_categ_taux_compar_exercice.Value,Decimal)
            Else
                Me.Adapter.DeleteCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.DeleteCommand.Parameters(55).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Insert(ByVal Sous_dossierID As Integer, ByVal categ_num As Global.System.Nullable(Of Integer), ByVal categ_nom As String, ByVal categ_taux_horaire As Decimal, ByVal categ_ecart_calc_dollar As Global.System.Nullable(Of Decimal), ByVal categ_ecart_calc_pourcen As Global.System.Nullable(Of Decimal), ByVal categ_nbr_versement As Global.System.Nullable(Of Integer), ByVal categ_choix_mod_ind As Global.System.Nullable(Of Integer), ByVal categ_resp_semb As Global.System.Nullable(Of Boolean), ByVal categ_taux_unique As Global.System.Nullable(Of Boolean), ByVal categ_meme_echelle As Global.System.Nullable(Of Boolean), ByVal categ_progression As Global.System.Nullable(Of Boolean), ByVal categ_flex_av_semb As Global.System.Nullable(Of Boolean), ByVal categ_justification As String, ByVal categ_nbr_femme As Global.System.Nullable(Of Integer), ByVal categ_nbr_homme As Global.System.Nullable(Of Integer), ByVal categ_stereotype As String, ByVal categ_historique As String, ByVal categ_pourcen_effectif As String, ByVal categ_decis_predomin As String, ByVal categ_just_decis_predomin As String, ByVal categ_valeur_pontg As Global.System.Nullable(Of Integer), ByVal groupe_avantage_id As Global.System.Nullable(Of Integer), ByVal categ_remun_flexible As Global.System.Nullable(Of Decimal), ByVal categ_avantage_pecun As Global.System.Nullable(Of Decimal), ByVal categ_ecart_autorise As Global.System.Nullable(Of Decimal), ByVal categ_just_ecart_autorise As String, ByVal categ_ecart_calc_exercice As Global.System.Nullable(Of Decimal), ByVal categ_nbr_versement_exercice As Global.System.Nullable(Of Integer), ByVal categ_ecart_saisi_exercice As Global.System.Nullable(Of Decimal)) As Integer
            Me.Adapter.InsertCommand.Parameters(0).Value = CType(Sous_dossierID,Integer)
            If (categ_num.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(1).Value = CType(categ_num.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (categ_nom Is Nothing) Then
                Throw New Global.System.ArgumentNullException("categ_nom")
            Else
                Me.Adapter.InsertCommand.Parameters(2).Value = CType(categ_nom,String)
            End If
            Me.Adapter.InsertCommand.Parameters(3).Value = CType(categ_taux_horaire,Decimal)
            If (categ_ecart_calc_dollar.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(4).Value = CType(categ_ecart_calc_dollar.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (categ_ecart_calc_pourcen.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(5).Value = CType(categ_ecart_calc_pourcen.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (categ_nbr_versement.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(6).Value = CType(categ_nbr_versement.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (categ_choix_mod_ind.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(7).Value = CType(categ_choix_mod_ind.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (categ_resp_semb.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(8).Value = CType(categ_resp_semb.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (categ_taux_unique.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(9).Value = CType(categ_taux_unique.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (categ_meme_echelle.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(10).Value = CType(categ_meme_echelle.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (categ_progression.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(11).Value = CType(categ_progression.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (categ_flex_av_semb.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(12).Value = CType(categ_flex_av_semb.Value,Boolean)
            Else
                Me.Adapter.InsertCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (categ_justification Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(13).Value = CType(categ_justification,String)
            End If
            If (categ_nbr_femme.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(14).Value = CType(categ_nbr_femme.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (categ_nbr_homme.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(15).Value = CType(categ_nbr_homme.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (categ_stereotype Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(16).Value = CType(categ_stereotype,String)
            End If
            If (categ_historique Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(17).Value = CType(categ_historique,String)
            End If
            If (categ_pourcen_effectif Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(18).Value = CType(categ_pourcen_effectif,String)
            End If
            If (categ_decis_predomin Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(19).Value = CType(categ_decis_predomin,String)
            End If
            If (categ_just_decis_predomin Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(20).Value = CType(categ_just_decis_predomin,String)
            End If
            If (categ_valeur_pontg.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(21).Value = CType(categ_valeur_pontg.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (groupe_avantage_id.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(22).Value = CType(groupe_avantage_id.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (categ_remun_flexible.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(23).Value = CType(categ_remun_flexible.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (categ_avantage_pecun.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(24).Value = CType(categ_avantage_pecun.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (categ_ecart_autorise.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(25).Value = CType(categ_ecart_autorise.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (categ_just_ecart_autorise Is Nothing) Then
                Me.Adapter.InsertCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.InsertCommand.Parameters(26).Value = CType(categ_just_ecart_autorise,String)
            End If
            If (categ_ecart_calc_exercice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(27).Value = CType(categ_ecart_calc_exercice.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (categ_nbr_versement_exercice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(28).Value = CType(categ_nbr_versement_exercice.Value,Integer)
            Else
                Me.Adapter.InsertCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (categ_ecart_saisi_exercice.HasValue = true) Then
                Me.Adapter.InsertCommand.Parameters(29).Value = CType(categ_ecart_saisi_exercice.Value,Decimal)
            Else
                Me.Adapter.InsertCommand.Parameters(29).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function Update(ByVal Sous_dossierID As Integer, ByVal categ_num As Global.System.Nullable(Of Integer), ByVal categ_nom As String, ByVal categ_taux_horaire As Decimal, ByVal categ_ecart_calc_dollar As Global.System.Nullable(Of Decimal), ByVal categ_ecart_calc_pourcen As Global.System.Nullable(Of Decimal), ByVal categ_nbr_versement As Global.System.Nullable(Of Integer), ByVal categ_choix_mod_ind As Global.System.Nullable(Of Integer), ByVal categ_resp_semb As Global.System.Nullable(Of Boolean), ByVal categ_taux_unique As Global.System.Nullable(Of Boolean), ByVal categ_meme_echelle As Global.System.Nullable(Of Boolean), ByVal categ_progression As Global.System.Nullable(Of Boolean), ByVal categ_flex_av_semb As Global.System.Nullable(Of Boolean), ByVal categ_justification As String, ByVal categ_nbr_femme As Global.System.Nullable(Of Integer), ByVal categ_nbr_homme As Global.System.Nullable(Of Integer), ByVal categ_stereotype As String, ByVal categ_historique As String, ByVal categ_pourcen_effectif As String, ByVal categ_decis_predomin As String, ByVal categ_just_decis_predomin As String, ByVal categ_valeur_pontg As Global.System.Nullable(Of Integer), ByVal groupe_avantage_id As Global.System.Nullable(Of Integer), ByVal categ_remun_flexible As Global.System.Nullable(Of Decimal), ByVal categ_avantage_pecun As Global.System.Nullable(Of Decimal), ByVal categ_ecart_autorise As Global.System.Nullable(Of Decimal), ByVal categ_just_ecart_autorise As String, ByVal categ_ecart_calc_exercice As Global.System.Nullable(Of Decimal), ByVal categ_nbr_versement_exercice As Global.System.Nullable(Of Integer), ByVal categ_ecart_saisi_exercice As Global.System.Nullable(Of Decimal), ByVal Original_categ_empl_ID As Integer, ByVal Original_Sous_dossierID As Integer, ByVal Original_categ_num As Global.System.Nullable(Of Integer), ByVal Original_categ_nom As String, ByVal Original_categ_taux_horaire As Decimal, ByVal Original_categ_ecart_calc_dollar As Global.System.Nullable(Of Decimal), ByVal Original_categ_ecart_calc_pourcen As Global.System.Nullable(Of Decimal), ByVal Original_categ_nbr_versement As Global.System.Nullable(Of Integer), ByVal Original_categ_choix_mod_ind As Global.System.Nullable(Of Integer), ByVal Original_categ_resp_semb As Global.System.Nullable(Of Boolean), ByVal Original_categ_taux_unique As Global.System.Nullable(Of Boolean), ByVal Original_categ_meme_echelle As Global.System.Nullable(Of Boolean), ByVal Original_categ_progression As Global.System.Nullable(Of Boolean), ByVal Original_categ_flex_av_semb As Global.System.Nullable(Of Boolean), ByVal Original_categ_nbr_femme As Global.System.Nullable(Of Integer), ByVal Original_categ_nbr_homme As Global.System.Nullable(Of Integer), ByVal Original_categ_stereotype As String, ByVal Original_categ_historique As String, ByVal Original_categ_pourcen_effectif As String, ByVal Original_categ_decis_predomin As String, ByVal Original_categ_just_decis_predomin As String, ByVal Original_categ_valeur_pontg As Global.System.Nullable(Of Integer), ByVal Original_groupe_avantage_id As Global.System.Nullable(Of Integer), ByVal Original_categ_remun_flexible As Global.System.Nullable(Of Decimal), ByVal Original_categ_avantage_pecun As Global.System.Nullable(Of Decimal), ByVal Original_categ_ecart_autorise As Global.System.Nullable(Of Decimal), ByVal Original_categ_just_ecart_autorise As String, ByVal Original_categ_ecart_calc_exercice As Global.System.Nullable(Of Decimal), ByVal Original_categ_nbr_versement_exercice As Global.System.Nullable(Of Integer), ByVal Original_categ_taux_compar_exercice As Global.System.Nullable(Of Decimal), ByVal categ_empl_ID As Integer) As Integer
            Me.Adapter.UpdateCommand.Parameters(0).Value = CType(Sous_dossierID,Integer)
            If (categ_num.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(1).Value = CType(categ_num.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (categ_nom Is Nothing) Then
                Throw New Global.System.ArgumentNullException("categ_nom")
            Else
                Me.Adapter.UpdateCommand.Parameters(2).Value = CType(categ_nom,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(3).Value = CType(categ_taux_horaire,Decimal)
            If (categ_ecart_calc_dollar.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(4).Value = CType(categ_ecart_calc_dollar.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (categ_ecart_calc_pourcen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(5).Value = CType(categ_ecart_calc_pourcen.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (categ_nbr_versement.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(6).Value = CType(categ_nbr_versement.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (categ_choix_mod_ind.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(7).Value = CType(categ_choix_mod_ind.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (categ_resp_semb.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(8).Value = CType(categ_resp_semb.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (categ_taux_unique.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(9).Value = CType(categ_taux_unique.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (categ_meme_echelle.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(10).Value = CType(categ_meme_echelle.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            If (categ_progression.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(11).Value = CType(categ_progression.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (categ_flex_av_semb.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(12).Value = CType(categ_flex_av_semb.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (categ_justification Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(13).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(13).Value = CType(categ_justification,String)
            End If
            If (categ_nbr_femme.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(14).Value = CType(categ_nbr_femme.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (categ_nbr_homme.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(15).Value = CType(categ_nbr_homme.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(15).Value = Global.System.DBNull.Value
            End If
            If (categ_stereotype Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(16).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(16).Value = CType(categ_stereotype,String)
            End If
            If (categ_historique Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(17).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(17).Value = CType(categ_historique,String)
            End If
            If (categ_pourcen_effectif Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(18).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(18).Value = CType(categ_pourcen_effectif,String)
            End If
            If (categ_decis_predomin Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(19).Value = CType(categ_decis_predomin,String)
            End If
            If (categ_just_decis_predomin Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(20).Value = CType(categ_just_decis_predomin,String)
            End If
            If (categ_valeur_pontg.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(21).Value = CType(categ_valeur_pontg.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(21).Value = Global.System.DBNull.Value
            End If
            If (groupe_avantage_id.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(22).Value = CType(groupe_avantage_id.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(22).Value = Global.System.DBNull.Value
            End If
            If (categ_remun_flexible.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(23).Value = CType(categ_remun_flexible.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(23).Value = Global.System.DBNull.Value
            End If
            If (categ_avantage_pecun.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(24).Value = CType(categ_avantage_pecun.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(24).Value = Global.System.DBNull.Value
            End If
            If (categ_ecart_autorise.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(25).Value = CType(categ_ecart_autorise.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (categ_just_ecart_autorise Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(26).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(26).Value = CType(categ_just_ecart_autorise,String)
            End If
            If (categ_ecart_calc_exercice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(27).Value = CType(categ_ecart_calc_exercice.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(27).Value = Global.System.DBNull.Value
            End If
            If (categ_nbr_versement_exercice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(28).Value = CType(categ_nbr_versement_exercice.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (categ_ecart_saisi_exercice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(29).Value = CType(categ_ecart_saisi_exercice.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(30).Value = CType(Original_categ_empl_ID,Integer)
            Me.Adapter.UpdateCommand.Parameters(31).Value = CType(Original_Sous_dossierID,Integer)
            If (Original_categ_num.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = CType(Original_categ_num.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(32).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_nom Is Nothing) Then
                Throw New Global.System.ArgumentNullException("Original_categ_nom")
            Else
                Me.Adapter.UpdateCommand.Parameters(34).Value = CType(Original_categ_nom,String)
            End If
            Me.Adapter.UpdateCommand.Parameters(35).Value = CType(Original_categ_taux_horaire,Decimal)
            If (Original_categ_ecart_calc_dollar.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(37).Value = CType(Original_categ_ecart_calc_dollar.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(36).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(37).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_ecart_calc_pourcen.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(39).Value = CType(Original_categ_ecart_calc_pourcen.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(38).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(39).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_nbr_versement.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = CType(Original_categ_nbr_versement.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(40).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(41).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_choix_mod_ind.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = CType(Original_categ_choix_mod_ind.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(42).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(43).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_resp_semb.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = CType(Original_categ_resp_semb.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(44).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(45).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_taux_unique.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = CType(Original_categ_taux_unique.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(46).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(47).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_meme_echelle.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = CType(Original_categ_meme_echelle.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(48).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(49).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_progression.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(51).Value = CType(Original_categ_progression.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(50).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(51).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_flex_av_semb.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = CType(Original_categ_flex_av_semb.Value,Boolean)
            Else
                Me.Adapter.UpdateCommand.Parameters(52).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(53).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_nbr_femme.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = CType(Original_categ_nbr_femme.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(54).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(55).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_nbr_homme.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = CType(Original_categ_nbr_homme.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(56).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(57).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_stereotype Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(58).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(59).Value = CType(Original_categ_stereotype,String)
            End If
            If (Original_categ_historique Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(60).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(61).Value = CType(Original_categ_historique,String)
            End If
            If (Original_categ_pourcen_effectif Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(62).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(63).Value = CType(Original_categ_pourcen_effectif,String)
            End If
            If (Original_categ_decis_predomin Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(64).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(65).Value = CType(Original_categ_decis_predomin,String)
            End If
            If (Original_categ_just_decis_predomin Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(66).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(67).Value = CType(Original_categ_just_decis_predomin,String)
            End If
            If (Original_categ_valeur_pontg.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = CType(Original_categ_valeur_pontg.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(68).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(69).Value = Global.System.DBNull.Value
            End If
            If (Original_groupe_avantage_id.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = CType(Original_groupe_avantage_id.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(70).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(71).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_remun_flexible.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = CType(Original_categ_remun_flexible.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(72).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(73).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_avantage_pecun.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = CType(Original_categ_avantage_pecun.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(74).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(75).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_ecart_autorise.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = CType(Original_categ_ecart_autorise.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(76).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(77).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_just_ecart_autorise Is Nothing) Then
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.UpdateCommand.Parameters(78).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(79).Value = CType(Original_categ_just_ecart_autorise,String)
            End If
            If (Original_categ_ecart_calc_exercice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = CType(Original_categ_ecart_calc_exercice.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(80).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(81).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_nbr_versement_exercice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = CType(Original_categ_nbr_versement_exercice.Value,Integer)
            Else
                Me.Adapter.UpdateCommand.Parameters(82).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(83).Value = Global.System.DBNull.Value
            End If
            If (Original_categ_taux_compar_exercice.HasValue = true) Then
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(0,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = CType(Original_categ_taux_compar_exercice.Value,Decimal)
            Else
                Me.Adapter.UpdateCommand.Parameters(84).Value = CType(1,Object)
                Me.Adapter.UpdateCommand.Parameters(85).Value = Global.System.DBNull.Value
            End If
            Me.Adapter.UpdateCommand.Parameters(86).Value = CType(categ_empl_ID,Integer)
            Dim previousConnectionState As Global.System.Data.ConnectionState = Me.Adapter.UpdateCommand.Connection.State
            If ((Me.Adapter.UpdateCommand.Connection.State And Global.System.Data.ConnectionState.Open)  _
                        <> Global.System.Data.ConnectionState.Open) Then
                Me.Adapter.UpdateCommand.Connection.Open
            End If
            Dim returnValue As Integer
            Try 
                returnValue = Me.Adapter.UpdateCommand.ExecuteNonQuery
            Finally
                If (previousConnectionState = Global.System.Data.ConnectionState.Closed) Then
                    Me.Adapter.UpdateCommand.Connection.Close
                End If
            End Try
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Update, true)>  _
        Public Overloads Overridable Function Update(ByVal Sous_dossierID As Integer, ByVal categ_num As Global.System.Nullable(Of Integer), ByVal categ_nom As String, ByVal categ_taux_horaire As Decimal, ByVal categ_ecart_calc_dollar As Global.System.Nullable(Of Decimal), ByVal categ_ecart_calc_pourcen As Global.System.Nullable(Of Decimal), ByVal categ_nbr_versement As Global.System.Nullable(Of Integer), ByVal categ_choix_mod_ind As Global.System.Nullable(Of Integer), ByVal categ_resp_semb As Global.System.Nullable(Of Boolean), ByVal categ_taux_unique As Global.System.Nullable(Of Boolean), ByVal categ_meme_echelle As Global.System.Nullable(Of Boolean), ByVal categ_progression As Global.System.Nullable(Of Boolean), ByVal categ_flex_av_semb As Global.System.Nullable(Of Boolean), ByVal categ_justification As String, ByVal categ_nbr_femme As Global.System.Nullable(Of Integer), ByVal categ_nbr_homme As Global.System.Nullable(Of Integer), ByVal categ_stereotype As String, ByVal categ_historique As String, ByVal categ_pourcen_effectif As String, ByVal categ_decis_predomin As String, ByVal categ_just_decis_predomin As String, ByVal categ_valeur_pontg As Global.System.Nullable(Of Integer), ByVal groupe_avantage_id As Global.System.Nullable(Of Integer), ByVal categ_remun_flexible As Global.System.Nullable(Of Decimal), ByVal categ_avantage_pecun As Global.System.Nullable(Of Decimal), ByVal categ_ecart_autorise As Global.System.Nullable(Of Decimal), ByVal categ_just_ecart_autorise As String, ByVal categ_ecart_calc_exercice As Global.System.Nullable(Of Decimal), ByVal categ_nbr_versement_exercice As Global.System.Nullable(Of Integer), ByVal categ_ecart_saisi_exercice As Global.System.Nullable(Of Decimal), ByVal Original_categ_empl_ID As Integer, ByVal Original_Sous_dossierID As Integer, ByVal Original_categ_num As Global.System.Nullable(Of Integer), ByVal Original_categ_nom As String, ByVal Original_categ_taux_horaire As Decimal, ByVal Original_categ_ecart_calc_dollar As Global.System.Nullable(Of Decimal), ByVal Original_categ_ecart_calc_pourcen As Global.System.Nullable(Of Decimal), ByVal Original_categ_nbr_versement As Global.System.Nullable(Of Integer), ByVal Original_categ_choix_mod_ind As Global.System.Nullable(Of Integer), ByVal Original_categ_resp_semb As Global.System.Nullable(Of Boolean), ByVal Original_categ_taux_unique As Global.System.Nullable(Of Boolean), ByVal Original_categ_meme_echelle As Global.System.Nullable(Of Boolean), ByVal Original_categ_progression As Global.System.Nullable(Of Boolean), ByVal Original_categ_flex_av_semb As Global.System.Nullable(Of Boolean), ByVal Original_categ_nbr_femme As Global.System.Nullable(Of Integer), ByVal Original_categ_nbr_homme As Global.System.Nullable(Of Integer), ByVal Original_categ_stereotype As String, ByVal Original_categ_historique As String, ByVal Original_categ_pourcen_effectif As String, ByVal Original_categ_decis_predomin As String, ByVal Original_categ_just_decis_predomin As String, ByVal Original_categ_valeur_pontg As Global.System.Nullable(Of Integer), ByVal Original_groupe_avantage_id As Global.System.Nullable(Of Integer), ByVal Original_categ_remun_flexible As Global.System.Nullable(Of Decimal), ByVal Original_categ_avantage_pecun As Global.System.Nullable(Of Decimal), ByVal Original_categ_ecart_autorise As Global.System.Nullable(Of Decimal), ByVal Original_categ_just_ecart_autorise As String, ByVal Original_categ_ecart_calc_exercice As Global.System.Nullable(Of Decimal), ByVal Original_categ_nbr_versement_exercice As Global.System.Nullable(Of Integer), ByVal Original_categ_taux_compar_exercice As Global.System.Nullable(Of Decimal)) As Integer
            Return Me.Update(Sous_dossierID, categ_num, categ_nom, categ_taux_horaire, categ_ecart_calc_dollar, categ_ecart_calc_pourcen, categ_nbr_versement, categ_choix_mod_ind, categ_resp_semb, categ_taux_unique, categ_meme_echelle, categ_progression, categ_flex_av_semb, categ_justification, categ_nbr_femme, categ_nbr_homme, categ_stereotype, categ_historique, categ_pourcen_effectif, categ_decis_predomin, categ_just_decis_predomin, categ_valeur_pontg, groupe_avantage_id, categ_remun_flexible, categ_avantage_pecun, categ_ecart_autorise, categ_just_ecart_autorise, categ_ecart_calc_exercice, categ_nbr_versement_exercice, categ_ecart_saisi_exercice, Original_categ_empl_ID, Original_Sous_dossierID, Original_categ_num, Original_categ_nom, Original_categ_taux_horaire, Original_categ_ecart_calc_dollar, Original_categ_ecart_calc_pourcen, Original_categ_nbr_versement, Original_categ_choix_mod_ind, Original_categ_resp_semb, Original_categ_taux_unique, Original_categ_meme_echelle, Original_categ_progression, Original_categ_flex_av_semb, Original_categ_nbr_femme, Original_categ_nbr_homme, Original_categ_stereotype, Original_categ_historique, Original_categ_pourcen_effectif, Original_categ_decis_predomin, Original_categ_just_decis_predomin, Original_categ_valeur_pontg, Original_groupe_avantage_id, Original_categ_remun_flexible, Original_categ_avantage_pecun, Original_categ_ecart_autorise, Original_categ_just_ecart_autorise, Original_categ_ecart_calc_exercice, Original_categ_nbr_versement_exercice, Original_categ_taux_compar_exercice, Original_categ_empl_ID)
        End Function
    End Class
    
End Namespace
