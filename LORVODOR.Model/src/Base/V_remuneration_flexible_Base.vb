' Runs dbo.GetV_remuneration_flexible and loads its rows into the dataset's
' V_remuneration_flexible table, filtered by eight criteria sent as parameters. Fill opens the
' inherited Connexion, runs the adapter and releases the connection. It then sorts the default
' view by Sous_type_avntg_id ascending. Unset criteria are sent as NULL, so a criteria object with
' nothing set yields a call with all eight parameters NULL.
Namespace Base
Public MustInherit Class V_remuneration_flexible_Base
    Inherits ServiceBase(Of Data.Entites.V_remuneration_flexibleDataSet, Data.Entites.V_remuneration_flexibleDataSet.V_remuneration_flexibleDataTable, Data.Entites.V_remuneration_flexibleDataSet.V_remuneration_flexibleRow, Data.Entites.V_remuneration_flexibleCritere, Integer, BD.Entreprise)


    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    ''' <summary>
    ''' Remplir un dataset à partir des critères selectionnés
    ''' </summary>
    ''' <param name="sourceDataset">Dataset à remplir</param>
    ''' <param name="criteria">Critère de sélection</param>
    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.V_remuneration_flexibleDataSet, criteria As Data.Entites.V_remuneration_flexibleCritere)
        ' Using disposes the connection even if Open or Fill throws.
        Using MaConn As SqlClient.SqlConnection = Connexion
            MaConn.Open()
            Using monAdapter As New SqlClient.SqlDataAdapter("dbo.GetV_remuneration_flexible", MaConn)
                monAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Ajout des parametres standards
                monAdapter.SelectCommand.Parameters.Add("@groupe_avantage_id", System.Data.SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@sous_type_avntg_id", System.Data.SqlDbType.Int).Value = If(criteria.Sous_type_avntg_id.HasValue, criteria.Sous_type_avntg_id.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_TypeDonnee", System.Data.SqlDbType.Int).Value = If(criteria.Grp_avntg_ss_t_avntg_TypeDonnee.HasValue, criteria.Grp_avntg_ss_t_avntg_TypeDonnee.Value, DBNull.Value)
                ' Grp_avntg_ss_t_avntg_Valeur is numeric and is sent as Decimal, or as NULL when
                ' unset.
                monAdapter.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_Valeur", SqlDbType.Decimal).Value = If(criteria.Grp_avntg_ss_t_avntg_Valeur.HasValue, criteria.Grp_avntg_ss_t_avntg_Valeur.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_Desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Grp_avntg_ss_t_avntg_Desc), DBNull.Value, criteria.Grp_avntg_ss_t_avntg_Desc)
                ' Size 3 keeps at most three characters of Grp_avntg_ss_t_avntg_TypeDonneeDesc, so
                ' "ABCD" would be sent as "ABC".
                monAdapter.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_TypeDonneeDesc", SqlDbType.VarChar, 3).Value = If(String.IsNullOrEmpty(criteria.Grp_avntg_ss_t_avntg_TypeDonneeDesc), DBNull.Value, criteria.Grp_avntg_ss_t_avntg_TypeDonneeDesc)
                monAdapter.SelectCommand.Parameters.Add("@sous_type_avntg_desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sous_type_avntg_desc), DBNull.Value, criteria.Sous_type_avntg_desc)

                ' Empty or Nothing text becomes NULL, so an empty description cannot be passed as
                ' a value.
                monAdapter.SelectCommand.Parameters.Add("@descriptionRemunFlexible", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.DescriptionRemunFlexible), DBNull.Value, criteria.DescriptionRemunFlexible)
                ' Remplit la table
                monAdapter.Fill(sourceDataset.V_remuneration_flexible)
            End Using
            ' Reached only on success; on an exception, the Using block disposes the connection.
            MaConn.Close()
        End Using
        ' Création du tri par défaut
        sourceDataset.V_remuneration_flexible.DefaultView.Sort = "Sous_type_avntg_id ASC"
    End Sub

End Class
End Namespace
