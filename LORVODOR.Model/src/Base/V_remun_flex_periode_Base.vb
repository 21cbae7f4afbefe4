' Reads the rows of dbo.GetV_remun_flex_periode into the dataset's V_remun_flex_periode table,
' sending thirteen criteria as stored procedure parameters. The order is fixed: open the
' connection from the inherited Connexion property, build the adapter on it, add the parameters
' and fill. Fill then releases the connection and sorts the default view by Remun_flex_periode_int
' ascending. The sort applies only to the view, so code that reads the table's Rows directly sees
' the rows in the order the adapter added them.
Namespace Base
Public MustInherit Class V_remun_flex_periode_Base
    Inherits ServiceBase(Of Data.Entites.V_remun_flex_periodeDataSet, Data.Entites.V_remun_flex_periodeDataSet.V_remun_flex_periodeDataTable, Data.Entites.V_remun_flex_periodeDataSet.V_remun_flex_periodeRow, Data.Entites.V_remun_flex_periodeCritere, Integer, BD.Entreprise)


    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.V_remun_flex_periodeDataSet, criteria As Data.Entites.V_remun_flex_periodeCritere)
        Using MaConn As SqlClient.SqlConnection = Connexion
            MaConn.Open()
            Using monAdapter As New SqlClient.SqlDataAdapter("dbo.GetV_remun_flex_periode", MaConn)
                monAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Ajout des parametres standards
                monAdapter.SelectCommand.Parameters.Add("@remun_flex_id", SqlDbType.Int).Value = If(criteria.Remun_flex_id.HasValue, criteria.Remun_flex_id.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@remun_flex_periode_int", SqlDbType.Int).Value = If(criteria.Remun_flex_periode_int.HasValue, criteria.Remun_flex_periode_int.Value, DBNull.Value)
                ' Remun_mnt_period is the only Decimal parameter here, and an unset value also
                ' becomes NULL.
                monAdapter.SelectCommand.Parameters.Add("@remun_mnt_period", SqlDbType.Decimal).Value = If(criteria.Remun_mnt_period.HasValue, criteria.Remun_mnt_period.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@remun_num_period", SqlDbType.Int).Value = If(criteria.Remun_num_period.HasValue, criteria.Remun_num_period.Value, DBNull.Value)
                ' Renum_type_period is capped at 50 characters and is sent as NULL when empty or
                ' Nothing.
                monAdapter.SelectCommand.Parameters.Add("@renum_type_period", SqlDbType.VarChar, 50).Value = If(String.IsNullOrEmpty(criteria.Renum_type_period), DBNull.Value, criteria.Renum_type_period)
                monAdapter.SelectCommand.Parameters.Add("@remun_nbr_period", SqlDbType.Int).Value = If(criteria.Remun_nbr_period.HasValue, criteria.Remun_nbr_period.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@remun_typeDonnees", SqlDbType.Int).Value = If(criteria.Remun_typeDonnees.HasValue, criteria.Remun_typeDonnees.Value, DBNull.Value)

                ' Remun_desc may carry at most 100 characters; longer text is truncated by the
                ' parameter size.
                monAdapter.SelectCommand.Parameters.Add("@remun_desc", SqlDbType.VarChar, 100).Value = If(String.IsNullOrEmpty(criteria.Remun_desc), DBNull.Value, criteria.Remun_desc)
                monAdapter.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                ' Unsized VarChar parameters take their size from the text passed, and empty text
                ' still becomes NULL.
                monAdapter.SelectCommand.Parameters.Add("@type_period_desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Type_period_desc), DBNull.Value, criteria.Type_period_desc)
                monAdapter.SelectCommand.Parameters.Add("@remun_flex_periode_desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Remun_flex_periode_desc), DBNull.Value, criteria.Remun_flex_periode_desc)
                monAdapter.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = If(criteria.Sous_type_avntg_id.HasValue, criteria.Sous_type_avntg_id.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@sous_type_avntg_desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Sous_type_avntg_desc), DBNull.Value, criteria.Sous_type_avntg_desc)
                ' Remplit la table
                monAdapter.Fill(sourceDataset.V_remun_flex_periode)
            End Using
            ' Reached only when the fill succeeds; if it throws, the outer Using disposes the
            ' connection instead.
            MaConn.Close()
        End Using
        ' Création du tri par défaut
        sourceDataset.V_remun_flex_periode.DefaultView.Sort = "Remun_flex_periode_int ASC"
    End Sub
End Class
End Namespace
