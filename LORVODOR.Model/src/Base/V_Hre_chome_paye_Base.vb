' Loads the rows returned by dbo.GetV_Hre_chome_paye into the typed dataset's V_Hre_chome_paye
' table, with each criteria field passed as a stored procedure parameter. Fill opens the
' connection from the inherited Connexion property and runs the procedure through a data adapter.
' It then sets the table's default view to sort by Groupe_avantage_id ascending.
Namespace Base
Public MustInherit Class V_Hre_chome_paye_Base

    Inherits ServiceBase(Of Data.Entites.V_Hre_chome_payeDataSet, Data.Entites.V_Hre_chome_payeDataSet.V_Hre_chome_payeDataTable, Data.Entites.V_Hre_chome_payeDataSet.V_Hre_chome_payeRow, Data.Entites.V_Hre_chome_payeCritere, Integer, BD.Entreprise)

    Public Sub New(dossierID As Integer)
        MyBase.New(dossierID)
    End Sub

    Public Overrides Sub Fill(ByRef sourceDataset As Data.Entites.V_Hre_chome_payeDataSet, criteria As Data.Entites.V_Hre_chome_payeCritere)
        ' The Using block disposes the connection even when the query throws; the explicit Close
        ' below runs only on the normal path.
        Using MaConn As SqlClient.SqlConnection = Connexion
            MaConn.Open()
            Using monAdapter As New SqlClient.SqlDataAdapter("dbo.GetV_Hre_chome_paye", MaConn)
                monAdapter.SelectCommand.CommandType = CommandType.StoredProcedure

                ' Ajout des parametres standards
                monAdapter.SelectCommand.Parameters.Add("@groupe_avantage_id", SqlDbType.Int).Value = If(criteria.Groupe_avantage_id.HasValue, criteria.Groupe_avantage_id.Value, DBNull.Value)
                monAdapter.SelectCommand.Parameters.Add("@sous_type_avntg_id", SqlDbType.Int).Value = If(criteria.Sous_type_avntg_id.HasValue, criteria.Sous_type_avntg_id.Value, DBNull.Value)

                ' Nothing and the empty string both go out as NULL, so an empty text cannot be
                ' sent as a value.
                monAdapter.SelectCommand.Parameters.Add("@grp_avntg_ss_t_avntg_Desc", SqlDbType.VarChar).Value = If(String.IsNullOrEmpty(criteria.Grp_avntg_ss_t_avntg_Desc), DBNull.Value, criteria.Grp_avntg_ss_t_avntg_Desc)
                monAdapter.SelectCommand.Parameters.Add("@nb_hres", SqlDbType.Decimal).Value = If(criteria.Nb_hres.HasValue, criteria.Nb_hres.Value, DBNull.Value)
                ' Size 32 caps the text sent, so a longer Valeur is cut to its first 32
                ' characters.
                monAdapter.SelectCommand.Parameters.Add("@valeur", SqlDbType.VarChar, 32).Value = If(String.IsNullOrEmpty(criteria.Valeur), DBNull.Value, criteria.Valeur)


                ' Remplit la table
                monAdapter.Fill(sourceDataset.V_Hre_chome_paye)
            End Using
            MaConn.Close()
        End Using
        ' Création du tri par défaut
        sourceDataset.V_Hre_chome_paye.DefaultView.Sort = "Groupe_avantage_id ASC"
    End Sub

End Class
End Namespace
