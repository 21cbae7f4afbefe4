' Loads rows from dbo.GetV_ponderation_Justification into the typed dataset, using the criteria
' object to fill every procedure parameter. Fill opens the inherited Connexion and lets a data
' adapter run the procedure into the V_ponderation_Justification table. After closing the
' connection, it sorts the default view by criter_just_ID ascending. Each parameter is sent as
' NULL when its criterion is unset, so a criteria object with nothing set passes NULL for all
' nine.
Namespace Base
Public MustInherit Class V_ponderation_Justification_Base

    Inherits ServiceBase(Of Data.Entites.V_ponderation_JustificationDataSet, Data.Entites.V_ponderation_JustificationDataSet.V_ponderation_JustificationDataTable, Data.Entites.V_ponderation_JustificationDataSet.V_ponderation_JustificationRow, Data.Entites.V_ponderation_JustificationCritere, Integer, BD.Entreprise)

    ''' <summary>
    ''' Remplir un dataset à partir des critères selectionnés
    ''' </summary>
    ''' <param name="sourceDataset">Dataset à remplir</param>
    ''' <param name="criteria">Critère de sélection</param>
    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.V_ponderation_JustificationDataSet, criteria As Data.Entites.V_ponderation_JustificationCritere)
        ' Using disposes the connection even if Open or Fill throws.
        Using MaConn As SqlClient.SqlConnection = Connexion
            MaConn.Open()
            Using monAdapter As New SqlClient.SqlDataAdapter("dbo.GetV_ponderation_Justification", MaConn)
                monAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Ajout des parametres standards
                monAdapter.SelectCommand.Parameters.Add("@criter_just_ID", System.Data.SqlDbType.Int).Value = If(criteria.Criter_just_ID.HasValue, criteria.Criter_just_ID.Value, DBNull.Value)
                ' Text criteria become NULL when empty or Nothing. Criter_titre_facteur is capped
                ' at 25 characters and Criter_titre_sous_facteur at 40.
                monAdapter.SelectCommand.Parameters.Add("@criter_titre_facteur", System.Data.SqlDbType.VarChar, 25).Value = If(String.IsNullOrEmpty(criteria.Criter_titre_facteur), DBNull.Value, criteria.Criter_titre_facteur)
                monAdapter.SelectCommand.Parameters.Add("@criter_titre_sous_facteur", System.Data.SqlDbType.VarChar, 40).Value = If(String.IsNullOrEmpty(criteria.Criter_titre_sous_facteur), DBNull.Value, criteria.Criter_titre_sous_facteur)
                monAdapter.SelectCommand.Parameters.Add("@criter_sous_facteur_niveau", System.Data.SqlDbType.Int).Value = If(criteria.Criter_sous_facteur_niveau.HasValue, criteria.Criter_sous_facteur_niveau.Value, DBNull.Value)

                ' Both criter_borne_rec values go out as Unicode fixed-length NChar parameters of
                ' size 10, and empty or Nothing values still become NULL.
                monAdapter.SelectCommand.Parameters.Add("@criter_borne_rec_facteur", System.Data.SqlDbType.NChar, 10).Value = If(String.IsNullOrEmpty(criteria.criter_borne_rec_facteur), DBNull.Value, criteria.criter_borne_rec_facteur)
                monAdapter.SelectCommand.Parameters.Add("@criter_borne_rec_sous_facteur", System.Data.SqlDbType.NChar, 10).Value = If(String.IsNullOrEmpty(criteria.criter_borne_rec_sous_facteur), DBNull.Value, criteria.criter_borne_rec_sous_facteur)
                ' Ponderation_valeur and Sous_dossier_ID are plain nullable integers: a set value
                ' such as 5 is sent as 5, and Nothing is sent as NULL.
                monAdapter.SelectCommand.Parameters.Add("@ponderation_valeur", System.Data.SqlDbType.Int).Value = If(criteria.Ponderation_valeur.HasValue, criteria.Ponderation_valeur.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@sous_dossier_ID", System.Data.SqlDbType.Int).Value = If(criteria.Sous_dossier_ID.HasValue, criteria.Sous_dossier_ID.Value, DBNull.Value)


                ' No size is set, so the length of Ponderation_just_texte decides the parameter
                ' size.
                monAdapter.SelectCommand.Parameters.Add("@ponderation_just_texte", System.Data.SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Ponderation_just_texte), DBNull.Value, criteria.Ponderation_just_texte)
                ' Remplit la table
                monAdapter.Fill(sourceDataset.V_ponderation_Justification)
            End Using
            ' Reached only when the fill succeeds; if it throws, the outer Using disposes the
            ' connection instead.
            MaConn.Close()
        End Using
        ' Création du tri par défaut
        sourceDataset.V_ponderation_Justification.DefaultView.Sort = "criter_just_ID ASC"
    End Sub

End Class
End Namespace
