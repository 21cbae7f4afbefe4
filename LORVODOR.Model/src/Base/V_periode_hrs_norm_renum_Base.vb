' Fetches the rows of dbo.GetV_periode_hrs_norm_renum into the dataset's V_periode_hrs_norm_renum
' table, passing each criteria field as a stored procedure parameter. After the adapter fills the
' table and the connection is released, Fill sorts the default view by Hrs_norm_id ascending. The
' sort affects only the view, not the order of the table's Rows collection. The column must exist,
' or setting Sort throws.
Namespace Base
Public MustInherit Class V_periode_hrs_norm_renum_Base
    Inherits ServiceBase(Of Data.Entites.V_periode_hrs_norm_renumDataSet, Data.Entites.V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumDataTable, Data.Entites.V_periode_hrs_norm_renumDataSet.V_periode_hrs_norm_renumRow, Data.Entites.V_periode_hrs_norm_renumCritere, Integer, BD.Entreprise)


    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.V_periode_hrs_norm_renumDataSet, criteria As Data.Entites.V_periode_hrs_norm_renumCritere)
        Using MaConn As SqlClient.SqlConnection = Connexion
            MaConn.Open()
            Using monAdapter As New SqlClient.SqlDataAdapter("dbo.GetV_periode_hrs_norm_renum", MaConn)
                monAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Ajout des parametres standards
                monAdapter.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@hrs_norm_id", SqlDbType.Int).Value = If(criteria.Hrs_norm_id.HasValue, criteria.Hrs_norm_id.Value, DBNull.Value)

                ' Hrs_norm_desc is sent as NULL when empty or Nothing; otherwise at most 100
                ' characters go out.
                monAdapter.SelectCommand.Parameters.Add("@hrs_norm_desc", SqlDbType.VarChar, 100).Value = If(String.IsNullOrEmpty(criteria.Hrs_norm_desc), DBNull.Value, criteria.Hrs_norm_desc)
                ' The four decimal criteria follow the same rule: a set value such as 7.5 is sent
                ' as is, and an unset one is sent as NULL.
                monAdapter.SelectCommand.Parameters.Add("@nombr_hrs_jour", SqlDbType.Decimal).Value = If(criteria.Nombr_hrs_jour.HasValue, criteria.Nombr_hrs_jour.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@nombr_jrs_semaine", SqlDbType.Decimal).Value = If(criteria.Nombr_jrs_semaine.HasValue, criteria.Nombr_jrs_semaine.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@nombr_sem_an", SqlDbType.Decimal).Value = If(criteria.Nombr_sem_an.HasValue, criteria.Nombr_sem_an.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@nombr_hrs_an", SqlDbType.Decimal).Value = If(criteria.Nombr_hrs_an.HasValue, criteria.Nombr_hrs_an.Value, DBNull.Value)

                ' Remplit la table
                monAdapter.Fill(sourceDataset.V_periode_hrs_norm_renum)
            End Using
            MaConn.Close()
        End Using
        ' Création du tri par défaut
        sourceDataset.V_periode_hrs_norm_renum.DefaultView.Sort = "Hrs_norm_id ASC"
    End Sub

End Class
End Namespace
